' ToolboxForm32's handlers kept out of the build: they call RefreshLBT, 打开其他按钮自定义工具库 and
' ExcelHelper.ResetForm, which stand in no file and whose names don't tell their job.
Partial Public Class ToolboxForm32
    Private Sub HandleRefreshRequest(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefreshLBT()
    End Sub
    Private Sub HandleHelpClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call 打开其他按钮自定义工具库(Me)
    End Sub
    Private Sub HandleFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Text = ResourceStrings.StringTable.GetString(361354)
        ExcelTools.ExcelHelper.ResetForm(Me)
    End Sub
    Private Sub HandleButton4Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZDY_Button4.Click
        Call 打开其他按钮自定义工具库(Me)
    End Sub
    Private Sub HandleButton3Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ExcelTools.ExcelHelper.ResetForm(Me)
    End Sub
End Class
