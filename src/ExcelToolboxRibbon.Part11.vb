Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon

    ' 邮件设置 (YJSZ): moved here from ExcelToolboxRibbon.13.vb, whose other handlers open forms no file
    ' declares yet, so that the button reaches MailSetup.
    Private Sub ShowMailSetup(sender As Object, e As RibbonControlEventArgs) Handles YJSZ.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim tipForm As New MessageDialog
            tipForm.Tag = sender.Tag
            tipForm.Show()
            Exit Sub
        End If
        Dim GNQ As New MailSetup
        GNQ.Tag = sender.Tag
        GNQ.Show()
    End Sub

    ' 导入并分编号生成文件夹 (FormatButton2): moved here from ExcelToolboxRibbon.5.2.vb; it opened ReportForm3,
    ' declared nowhere, which is MainForm4 (folders made from the selected cells' names).
    Private Sub OnShowSecondaryFormClick(sender As Object, e As RibbonControlEventArgs) Handles FormatButton2.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim reportFrm As New MainForm4 With {.Tag = sender.Tag}
            reportFrm.Show()
        Else
            Dim itemFrm As New MessageDialog
            itemFrm.Tag = sender.Tag
            itemFrm.Show()
        End If
    End Sub
End Class
