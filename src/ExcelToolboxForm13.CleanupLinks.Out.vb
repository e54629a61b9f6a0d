' Out of the build: these links open SheetCleanupForm, which no file declares, and ToolboxForm5,
' which is built but has no link label on this form to open it; README names them.
Partial Public Class ExcelToolboxForm13

    Private Sub OpenSettingsLink(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Every click creates and shows another SheetCleanupForm, so repeated clicks leave several
        ' windows open.
        Call New SheetCleanupForm().Show()
    End Sub

    Private Sub OpenDialogLink(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' A new ToolboxForm5 is created on each click as well, so no earlier window is reused.
        Call New ToolboxForm5().Show()
    End Sub

End Class
