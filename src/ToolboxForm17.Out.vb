' Out of the build: the parts of ToolboxForm17 (the DBF export wizard) that call what stands in no
' file under any name: the constructor's wiring of its Load, 删除选中行, CDBF文件 and 导入数据到外部文件
' handlers (ToolboxForm17_Load, Button1_Click, Button3_Click, Button4_Click, the DBF writing
' itself), and the 后退 button's ExcelHelper.NavigateBack. ToolboxForm17.Calls.vb holds the
' constructor without them.
Imports System.Text
Partial Public Class ToolboxForm17
    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf ToolboxForm17_Load
        AddHandler Button1.Click, AddressOf Button1_Click
        AddHandler Button3.Click, AddressOf Button3_Click
        AddHandler Button4.Click, AddressOf Button4_Click
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ExcelTools.ExcelHelper.NavigateBack(Me)
    End Sub
End Class
