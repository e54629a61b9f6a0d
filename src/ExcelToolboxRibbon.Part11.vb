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
End Class
