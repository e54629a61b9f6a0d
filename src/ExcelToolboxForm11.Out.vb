' Handlers of ExcelToolboxForm11 that open forms declared in no file under any name (CellCommentForm,
' SheetToolForm, OptionsForm). They stay out of the build (README names them).
Partial Public Class ExcelToolboxForm11
    ' from ExcelToolboxForm11.5.vb
    Private Sub OpenPageDialog(ByVal sender As Object, ByVal e As System.EventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim helpForm As New MessageDialog
            helpForm.Tag = CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get)
            Call helpForm.Show()
            Exit Sub
        End If
        Try
            Dim formComment As New CellCommentForm
            With formComment
                .Tag = CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get)
                .chk_PLnotClosing.Checked = chk_PLnotClosing.Checked
                Call Me.Hide()
                Call .Instance(Me)
                Call .Show()
            End With
        Catch ex As Exception
            Call ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    ' from ExcelToolboxForm11.10.vb
    Private Sub ResetOptionsDialogHandler(sender As Object, e As EventArgs)
        If ExcelTools.ExcelHelper.GetKeyState(17) < 0 Then
            Dim x As New MessageDialog
            x.Tag = CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get)
            x.Show()
        Else
            Try
                Dim o As New SheetToolForm
                o.Tag = CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get)
                ' These radio buttons take the same selection, active sheet and workbook order as
                ' in the other options dialog.
                o.ClearFormatsRadio.Checked = SelectionRadio.Checked
                o.ClearValuesRadio.Checked = ActiveSheetRadio.Checked
                o.ClearAllRadio.Checked = WorkbookRadio.Checked
                o.chk_PLnotClosing.Checked = chk_PLnotClosing.Checked
                Me.Hide()
                o.Instance(Me)
                o.Show()
            Catch ex As Exception
                ExcelTools.ExcelHelper.MsgErr()
            End Try
        End If
    End Sub

    ' from ExcelToolboxForm11_print_.vb
    Private Sub ShowOptionsDialog(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ExcelTools.ExcelHelper.GetKeyState(17) < 0 Then
            Dim helpDialog As New MessageDialog
            helpDialog.Text = CStr(CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get))
            helpDialog.Show()
            Exit Sub
        End If

        Dim optionsDialog As New OptionsForm
        optionsDialog.Text = CStr(CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get))
        ' The scope choice and keep-open flag are copied one to one, so the dialog opens with the
        ' same choices as this window.
        optionsDialog.GroupBox2Radio1.Checked = SelectionRadio.Checked
        optionsDialog.GroupBox2Radio2.Checked = ActiveSheetRadio.Checked
        optionsDialog.GroupBox2Radio3.Checked = WorkbookRadio.Checked
        optionsDialog.chk_PLnotClosing.Checked = chk_PLnotClosing.Checked
        ' This window is hidden, not closed, before being handed to the dialog through Instance.
        Me.Hide()
        optionsDialog.Instance(Me)
        optionsDialog.Show()
    End Sub
End Class
