Imports WorkbookHelpers

Partial Public Class ToolboxRibbon
    Private Sub 打开工作表窗体(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' A negative GetKeyState(17) result opens MessageDialog and ends the click, before the
        ' DisplayText check and without opening the sheet window.
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim frm As New MessageDialog
            ' CallByName reads, at run time, the sender property named by GetHelperItem(60378); a
            ' sender without that property throws here.
            frm.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)
            frm.Show()
            Exit Sub
        End If
        ' With no DisplayText, ZCTIP is shown modally and the sheet window does not open.
        If AddInHelpers.DisplayText = "" Then
            Call (New ZCTIP).ShowDialog()
            Exit Sub
        End If
        Dim shtForm As New SheetForm
        ' The sheet window reads the same sender property as MessageDialog.
        shtForm.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)
        shtForm.Show()
    End Sub
End Class
