Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon

    ' 中文大写转小写 (ThirdActionButton, control name csDX): the 功能对照表 dispatcher
    ' (ExcelToolboxRibbon.8.vb) sends it to Csdx_Click, which stood in no file; it opens ToolboxForm29,
    ' the window that reads amounts written in Chinese numerals back into numbers.
    Private Sub Csdx_Click(sender As Object, e As RibbonControlEventArgs) Handles ThirdActionButton.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim frm As New ToolboxForm29()
            frm.Tag = sender.Tag
            frm.Show()
        Else
            Dim frm As New MessageDialog()
            frm.Tag = sender.Tag
            frm.Show()
        End If
    End Sub
End Class
