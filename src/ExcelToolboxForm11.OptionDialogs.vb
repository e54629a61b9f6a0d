' Two button handlers open option windows that start from this form's scope choice and closing
' setting. Each first checks GetKeyState(17), and a negative result shows a MessageDialog titled
' from the sender instead. Otherwise it builds the child form, copies the radio and
' chk_PLnotClosing states, hides this form, hands it to the child's Instance, then shows the
' child.
Partial Public Class ExcelToolboxForm11
    Inherits System.Windows.Forms.Form

    Private Sub OpenOptionOneDialog(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command113.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim help As New MessageDialog
            ' The title is read late-bound from the clicked control, using a property name taken
            ' from string resource 36224.
            help.Text = CStr(CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get))
            help.Show()
            Exit Sub
        End If

        Try
            Dim fkf As New MainForm7
            fkf.FW1.Checked = SelectionRadio.Checked
            fkf.FW2.Checked = ActiveSheetRadio.Checked
            fkf.FW3.Checked = WorkbookRadio.Checked
            fkf.Text = CStr(CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get))
            fkf.chk_PLnotClosing.Checked = chk_PLnotClosing.Checked
            Me.Hide()
            fkf.Instance(Me)
            fkf.Show()
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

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
            ' Only two scope states are copied; OptionsForm5 gets no counterpart for
            ' WorkbookRadio.
            YSJS.RadioButton1.Checked = SelectionRadio.Checked
            YSJS.RadioButton2.Checked = ActiveSheetRadio.Checked
            YSJS.Text = CStr(CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get))
            YSJS.chk_PLnotClosing.Checked = chk_PLnotClosing.Checked
            Me.Hide()
            ' Instance gets this form after it is already hidden.
            YSJS.Instance(Me)
            YSJS.Show()
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
