Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon

    ' 发送邮件 (rbFFYJ): moved here from ExcelToolboxRibbon.14.vb (its .Out part); it opened SettingsForm,
    ' declared nowhere, which is ToolboxForm10, the window that mails one message per row of the sheet
    ' (its mail settings link opens MailSetup).
    Private Sub OnOpenFormClick(sender As Object, e As RibbonControlEventArgs) Handles rbFFYJ.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim bg As New ToolboxForm10()
            bg.Tag = sender.Tag
            bg.Show()
        Else
            Dim bg1 As New MessageDialog()
            bg1.Tag = sender.Tag
            bg1.Show()
        End If
    End Sub
End Class
