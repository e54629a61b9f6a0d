' Two buttons close the form, two show its help, and each tab change stores the selected tab's
' caption as a setting.
Imports System.Math
Partial Public Class ToolboxForm35
    Inherits System.Windows.Forms.Form

    Private Sub OnTabHelpClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Tab changes made while _initialized is True are not saved.
        If _initialized Then Exit Sub
        ' The setting key is read from resources; the stored value is the tab's visible text.
        ExcelTools.ExcelHelper.WriteSetting(GetResourceString(100852), TabControl1.SelectedTab.Text)
    End Sub

    Private Sub OnCloseClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CG_Button1.Click
        Me.Close()
    End Sub

    Private Sub OnSecondaryClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CG_Button3.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub OnCancelClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SZ_Button1.Click
        Me.Close()
    End Sub

    Private Sub OnHelpClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SZ_Button3.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

End Class
