' Out of the build: ExcelToolForm4's constructor as the files give it. It wires the form's Load,
' 转换 (Button1, the conversion itself) and 帮助 (Button4) to handlers that stand in no file under
' these or other names; the constructor in ExcelToolForm4.vb calls the layout without them.
Partial Public Class ExcelToolForm4
    Public Sub New()
        InitializeComponent()
        AddHandler MyBase.Load, AddressOf ExcelToolForm4_Load
        AddHandler Button1.Click, AddressOf Button1_Click
        AddHandler Button4.Click, AddressOf Button4_Click
    End Sub
End Class
