' Out of the build: ToolboxForm's constructor wires its 取数 button to Button1_Click, which stands
' in no file. Without it the form is built by its designer's constructor.
Partial Public Class ToolboxForm
    Public Sub New()
        InitializeComponent()
        ' Wired by hand because Button1 has no Handles clause; adding one as well would make each
        ' click run the handler twice.
        AddHandler Button1.Click, AddressOf Button1_Click
    End Sub
End Class
