' Event handlers for the form that show resource-string message boxes, record the selected tab as
' a setting, and run LocateByActiveTab when Enter is pressed. Loading hands the form to
' ExcelHelper.SetupForm, and two handlers reset the radio choice while _isSheetReady is false.
Partial Public Class ExcelToolboxForm19
    Inherits Form

    Private Sub ShowInfoMessage2(sender As Object, e As EventArgs)
        MsgBox(ResourceStrings.StringTable.GetString(423304), MsgBoxStyle.Information)
    End Sub

    Private Sub ShowHelpDialog(sender As Object, e As EventArgs)
        ' Closes the form; no dialog is opened here.
        Me.Close()
    End Sub

    Private Sub ShowNotice(sender As Object, e As EventArgs)
        MsgBox(ResourceStrings.StringTable.GetString(423564), MsgBoxStyle.Information, BoxInt(3290))
    End Sub

    Private Sub ProcessTabSelection(sender As Object, e As EventArgs)
        ' Only indexes 0 to 3 write a setting, so any other index leaves it unchanged. Index 0
        ' stores an empty string, while 1 to 3 each store a different resource string under the
        ' key from string 423004.
        Select Case TabControl1.SelectedIndex
            Case 0
                ExcelTools.ExcelHelper.WriteSetting(BoxInt(423004), "")
            Case 1
                ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(423004), ResourceStrings.StringTable.GetString(422192))
            Case 2
                ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(423004), ResourceStrings.StringTable.GetString(422438))
            Case 3
                ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(423004), ResourceStrings.StringTable.GetString(422458))
        End Select
    End Sub

    Private Sub HandleEnterKeyPress(sender As Object, e As KeyPressEventArgs)
        ' Only Enter (carriage return) triggers the search, and the form rather than the sending
        ' control is passed as sender.
        If e.KeyChar = ControlChars.Cr Then
            LocateByActiveTab(Me, e)
        End If
    End Sub

    Private Sub HandleKeyPressForward(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ControlChars.Cr Then
            LocateByActiveTab(Me, e)
        End If
    End Sub

    Private Sub ShowLinkMessage(sender As Object, e As LinkLabelLinkClickedEventArgs)
        MsgBox(ResourceStrings.StringTable.GetString(423796), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
    End Sub

    Private Sub InitializeForm(sender As Object, e As EventArgs)
        ExcelTools.ExcelHelper.SetupForm(Me)
    End Sub

    Private Sub HandleEmptyClick(sender As Object, e As EventArgs)

    End Sub

    Private Sub SelectDefaultRadio(sender As Object, e As EventArgs)
        ' RadioButton4 is forced on only while _isSheetReady is false.
        If Not _isSheetReady Then
            RadioButton4.Checked = True
        End If
    End Sub

    Private Sub ResetRadioSelection(sender As Object, e As EventArgs)
        ' Same guard, but RadioButton3 becomes the default.
        If Not _isSheetReady Then
            RadioButton3.Checked = True
        End If
    End Sub

End Class
