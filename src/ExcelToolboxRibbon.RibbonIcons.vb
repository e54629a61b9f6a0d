Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon
    Inherits RibbonBase

    ' Opens the icon window, as ShowIconForm (ExcelToolboxRibbon.LookupAndIcons.vb) does for Button17; no control or
    ' dispatcher in any version names this handler, so no button reaches it.
    Private Sub RibbonIcoButton_Click(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim WD As New RibbonIco
            WD.Tag = sender.Tag
            WD.Show()
        Else
            Dim WD As New MessageDialog
            WD.Tag = sender.Tag
            WD.Show()
        End If
    End Sub

End Class
