' Saves the form's option choices through ExcelTools.ExcelHelper.WriteSetting as their controls
' are clicked, and handles the form's links and navigation. Each setting handler returns at once
' while _isBusy is True, so nothing is written in that state. Most of them store "1" when their
' control is checked and an empty value otherwise. The other handlers show information boxes,
' close the form, or pass the chosen position to a new ImageInsertForm and hide this one.
Partial Public Class ExcelToolboxForm13
    Inherits System.Windows.Forms.Form

    Friend Shared Instance As ExcelToolboxForm13

    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label

    Private Sub SaveChangesClick(ByVal sender As System.Object, _
    ByVal e As System.EventArgs)

        If _isBusy = True Then Exit Sub
        ' When DRTP_LEFT is checked, 弹出位置 is cleared; in any other state the current gWITPTP value
        ' is stored under that key.
        If DRTP_LEFT.Checked = True Then
            Call ExcelTools.ExcelHelper.WriteSetting("弹出位置", "")
            Exit Sub
        End If
        Call ExcelTools.ExcelHelper.WriteSetting("弹出位置", gWITPTP)
    End Sub

    Private Sub CopyPathClick(ByVal sender As System.Object, _
    ByVal e As System.EventArgs)

        If _isBusy = True Then Exit Sub
        ' This handler writes the same 弹出位置 key as SaveChangesClick, storing "1" for the middle
        ' option, so whichever of the two runs last sets the saved value.
        If DRTP_MIDDLE.Checked = True Then
            Call ExcelTools.ExcelHelper.WriteSetting("弹出位置", "1")
            Exit Sub
        End If
        Call ExcelTools.ExcelHelper.WriteSetting("弹出位置", "")
    End Sub

    Private Sub ResetOptionsClick(ByVal sender As System.Object, _
    ByVal e As System.EventArgs)

        If _isBusy = True Then Exit Sub
        If TertiaryCheckBox.Checked = True Then
            Call ExcelTools.ExcelHelper.WriteSetting("", "1")
            Exit Sub
        End If
        Call ExcelTools.ExcelHelper.WriteSetting("", "")
    End Sub

    Private Sub ToggleCheckBoxClick(ByVal sender As System.Object, _
    ByVal e As System.EventArgs)

        If _isBusy = True Then Exit Sub
        ' This uses the checked-means-"1", unchecked-means-empty rule shared by the directory and
        ' zone handlers below.
        If DRTP_chkCM.Checked = True Then
            Call ExcelTools.ExcelHelper.WriteSetting("复选名称", "1")
            Exit Sub
        End If
        Call ExcelTools.ExcelHelper.WriteSetting("复选名称", "")
    End Sub

    Private Sub ShowHelpLink(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' This only shows help text about button left spacing and saves nothing.
        MsgBox("一个区域的所有列中,最靠左一格的空格数!能够使得所有命令按钮整体靠左边框", MsgBoxStyle.Information, "按钮左边空格数")
    End Sub

    Private Sub ValidateClosing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)

    End Sub

    Private Sub CloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub ApplyDirectoryOption(ByVal sender As System.Object, _
    ByVal e As System.EventArgs)

        If _isBusy = True Then Exit Sub
        If DRTP_DBDR.Checked = True Then
            Call ExcelTools.ExcelHelper.WriteSetting("选中所有", "1")
            Exit Sub
        End If
        Call ExcelTools.ExcelHelper.WriteSetting("选中所有", "")
    End Sub

    Private Sub UpdateZoneOption(ByVal sender As System.Object, _
    ByVal e As System.EventArgs)

        If _isBusy = True Then Exit Sub
        If DRTP_ZBDR.Checked = True Then
            Call ExcelTools.ExcelHelper.WriteSetting("转置区域", "1")
            Exit Sub
        End If
        Call ExcelTools.ExcelHelper.WriteSetting("转置区域", "")
    End Sub

    Private Sub OpenSettingsClick(ByVal sender As System.Object, _
    ByVal e As System.EventArgs)
        Dim EEE = New ImageInsertForm
        ' The selected item is set before Show so that the new form already holds the position
        ' choice when it appears.
        EEE.DNA_SelectItem = Me.DrtpTpwzCombo.SelectedItem '传值.传值为位置下拉表
        ' The form is hidden rather than closed, so its control state stays in memory.
        Me.Hide()
        EEE.Show()
    End Sub

    Private Sub ShowAboutLink(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        MsgBox("" & "" & "", MsgBoxStyle.Information, "按钮左边空格数")
    End Sub

    Private Sub ShowContactLink(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        MsgBox("", MsgBoxStyle.Information, "按钮左边空格数")
    End Sub

End Class
