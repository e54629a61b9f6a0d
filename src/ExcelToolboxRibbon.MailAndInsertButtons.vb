Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon

    ' 发送邮件 (rbFFYJ): moved here from ExcelToolboxRibbon.AboutTableAndGroupHiding.vb (its .Out part); it opened SettingsForm,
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

    ' 插入行 (InputButton): moved here from ExcelToolboxRibbon.ExportSheetsToFolder.vb (out of the build); it opened
    ' InsertRowForm, declared nowhere, which is ToolboxForm2, the window that inserts blank rows, blank
    ' columns and title rows.
    Private Sub ShowInsertRowForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles InputButton.Click

        ' When the check is negative, ItemForm is shown instead of the feature form. The same rule
        ' applies in every handler here.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim form As New ToolboxForm2
            SetFormIcon(form, sender.Image)
            ' Modal: the ribbon waits until the form closes.
            form.ShowDialog()
        Else
            Dim aa As New MessageDialog
            aa.Tag = sender.Image
            aa.ShowDialog()
        End If
    End Sub

    ' The window takes the clicked button's picture as its icon.
    Private Shared Sub SetFormIcon(ByVal form As Form, ByVal image As Object)
        If TypeOf image Is Bitmap Then form.Icon = Icon.FromHandle(CType(image, Bitmap).GetHicon())
    End Sub

    ' PrimaryButton: moved here from ExcelToolboxRibbon.ProgressAndLogForms.Out.vb; the 功能对照表 dispatcher (FeatureTableByMessages)
    ' sends this button to it. It opens OptionsForm3, the picture list window.
    Private Sub ShowDataForm(sender As Object, e As RibbonControlEventArgs) Handles PrimaryButton.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim optionsDialog As New OptionsForm3() With {.Tag = sender.Tag}
            optionsDialog.Show()
        Else
            Dim itemDialog As New MessageDialog() With {.Tag = sender.Tag}
            itemDialog.Show()
        End If
    End Sub
End Class
