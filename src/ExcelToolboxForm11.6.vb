Partial Public Class ExcelToolboxForm11
    Inherits System.Windows.Forms.Form

    Private Sub OpenOptionTwoDialog(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Ctrl (virtual key 17) held: a Ctrl+click shows help and opens no window.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim help As New MessageDialog
            help.Text = CStr(CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get))
            help.Show()
            Exit Sub
        End If

        Try
            Dim YSJS As New OptionsForm5
            YSJS.RadioButton1.Checked = SelectionRadio.Checked
            YSJS.RadioButton2.Checked = ActiveSheetRadio.Checked
            YSJS.Text = CStr(CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get))
            YSJS.chk_PLnotClosing.Checked = chk_PLnotClosing.Checked
            Me.Hide()
            YSJS.Instance(Me)
            YSJS.Show()
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
