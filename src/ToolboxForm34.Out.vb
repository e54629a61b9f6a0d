' ToolboxForm34's two links, kept out of the build: they open RangeHighlightForm and
' ExcelCompareForm, which no file declares.
Partial Class ToolboxForm34

    Private Sub OpenLinkedForm(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            Dim frm As New RangeHighlightForm()
            frm.Text = ResourceLoader.StringResources.GetText(360806)
            frm.Show()
        Catch ex As Exception
            ' A failure while creating or showing the form is swallowed here; only the Excel
            ' application accessor is reset, and the user sees no message.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub OpenSecondaryForm(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            Dim frm As New ExcelCompareForm()
            frm.Text = GetResourceText(329770)
            frm.Show()
        Catch ex As Exception
            ' Errors are swallowed after ResetState, so a form that fails to open gives no
            ' feedback.
            ResetState()
        End Try
    End Sub
End Class
