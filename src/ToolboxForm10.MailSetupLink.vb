' Two form handlers: one opens a mail setup dialog, and the other hides the form so the user can
' pick a cell in Excel, then stores that cell's address in InputTextBox2 and a custom property.
' Exceptions in either are reported through ExcelHelper.MsgErr.
Imports ExcelTools
Imports Microsoft.Office.Interop.Excel

Partial Class ToolboxForm10
    Inherits System.Windows.Forms.Form

    Private Sub OnMailSetupLinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            Dim ms2 As New MailSetup
            ms2.MailSetup(GetResourceString(7232))
            ' ShowDialog keeps this form blocked until the dialog is closed.
            ms2.ShowDialog()
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub PromptForRangeAndSelect(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.Hide()
            ' Type 8 makes Excel's InputBox return a cell reference, and hiding the form first
            ' leaves the worksheet free to click.
            Dim b As Object = ExcelTools.ExcelHelper.ExcelApp.InputBox(ResourceLoader.StringResources.GetString(9978), GetResourceString(3290), Type:=8)
            If TypeName(b) = GetResourceString(3388) Then
                Me.Show()
                Dim isfunc As Range = CType(b, Range)
                ' Only the first cell of a multi-cell pick is kept, and Address(False, False)
                ' drops the dollar signs, so picking B2:D5 gives "B2".
                isfunc = isfunc.Cells(1)
                If isfunc IsNot Nothing Then
                    InputTextBox2.Text = isfunc.Address(False, False, XlReferenceStyle.xlA1)
                    SetCustomProperty(GetResourceString(7656), InputTextBox2.Text.Trim())
                Else
                    MsgBox(ResourceLoader.StringResources.GetString(10026), MsgBoxStyle.Information, GetResourceString(3290))
                End If
            Else
                ' Any result that fails the type check, such as cancelling the input box, brings
                ' the form back without changing anything.
                Me.Show()
                Exit Sub
            End If
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
