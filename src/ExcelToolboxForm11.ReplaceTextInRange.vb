' Swaps characters in a cell between two resource-table character sets and sends button clicks to
' settings dialogs. ReplaceTextInRange reads one range's value, replaces each character found in
' one set with the character at the same position in the other set, and writes the result back
' only when something changed. Both click handlers test GetKeyState(17) first; a negative result
' opens a MessageDialog tagged with a property read from the sender. Otherwise a settings form
' gets this form's three scope radios and the not-closing checkbox, this form hides, and the new
' form is shown modally after Instance(Me).
Imports Microsoft.Office.Interop.Excel

Partial Public Class ExcelToolboxForm11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The forward flag picks the direction: True maps sourceChars to targetChars and False maps
    ''' them back, so one pair of strings serves both ways.
    ''' </summary>
    Private Sub ReplaceTextInRange(ByRef targetRange As Range, forward As Boolean)
        Dim cellText As String
        Dim ch As String
        Dim output As String
        Dim sourceChars As String
        Dim targetChars As String
        Dim replaced As Boolean

        ' A Nothing value ends the method at once, and any other value is turned into text with
        ' CStr.
        Dim cellValue As Object = targetRange.Value
        If cellValue Is Nothing Then
            Exit Sub
        End If
        cellText = CStr(cellValue)
        ch = ""
        output = ""
        If cellText <> "" Then
            replaced = False
            sourceChars = ResourceStrings.StringTable.GetString(29352)
            targetChars = ResourceStrings.StringTable.GetString(545538)
            Try
                If forward Then
                    For i As Integer = 1 To Len(cellText)
                        ch = Mid(cellText, i, 1)
                        If sourceChars.Contains(ch) Then
                            replaced = True
                            ' InStr returns the 1-based first match, so if ch is the 3rd character
                            ' of sourceChars it becomes the 3rd character of targetChars; a
                            ' repeated character always maps by its first position.
                            ch = Mid(targetChars, InStr(sourceChars, ch), 1)
                        End If
                        output = output & ch
                    Next
                Else
                    For j As Integer = 1 To Len(cellText)
                        ch = Mid(cellText, j, 1)
                        If targetChars.Contains(ch) Then
                            replaced = True
                            ch = Mid(sourceChars, InStr(targetChars, ch), 1)
                        End If
                        output = output & ch
                    Next
                End If
                ' Nothing is written when no character matched, so cells without matches are left
                ' untouched.
                If replaced Then
                    targetRange.Value = ExcelTools.ExcelHelper.ConvertCellValue(output, True)
                End If
            Catch ex As Exception
                ' Any exception from the loop or the write is reported through MsgErr and not
                ' passed to the caller.
                ExcelTools.ExcelHelper.MsgErr()
            End Try
        End If
    End Sub

    Private Sub HandleSingleOptionDialogClick(sender As System.Object, e As System.EventArgs) Handles Button16.Click
        If ExcelTools.ExcelHelper.GetKeyState(17) < 0 Then
            Dim helpDialog As New MessageDialog()
            helpDialog.Tag = CallByName(sender, ResourceStrings.StringTable.GetString(36224), CallType.Get)
            helpDialog.ShowDialog()
            Exit Sub
        End If
        Try
            ' When IsDirty is set, the method shows an information box and returns before
            ' OptionsDialog is created.
            If ExcelTools.ExcelHelper.IsDirty Then
                MsgBox("抱歉，该功能为高级功能，是专业版的1个功能", MsgBoxStyle.Information, "EXCEL必备工具箱")
                Exit Sub
            End If
            Dim optionsForm As New OptionsDialog()
            optionsForm.Tag = CallByName(sender, ResourceStrings.StringTable.GetString(36224), CallType.Get)
            optionsForm.FW1.Checked = SelectionRadio.Checked
            optionsForm.FW2.Checked = ActiveSheetRadio.Checked
            optionsForm.FW3.Checked = WorkbookRadio.Checked
            optionsForm.chk_PLnotClosing.Checked = chk_PLnotClosing.Checked
            Me.Hide()
            optionsForm.Instance(Me)
            optionsForm.ShowDialog()
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub HandleFullOptionsDialogClick(sender As System.Object, e As System.EventArgs) Handles Button15.Click
        ' The test is the reverse of the other handler's: a non-negative result opens
        ' ExternalLinksForm with the same state copied into it.
        If ExcelTools.ExcelHelper.GetKeyState(17) >= 0 Then
            Dim linksForm As New ExternalLinksForm()
            linksForm.Tag = CallByName(sender, GetLocalizedString(36224), CallType.Get)
            linksForm.OptionOne.Checked = SelectionRadio.Checked
            linksForm.OptionTwo.Checked = ActiveSheetRadio.Checked
            linksForm.OptionThree.Checked = WorkbookRadio.Checked
            linksForm.chk_PLnotClosing.Checked = chk_PLnotClosing.Checked
            Me.Hide()
            linksForm.Instance(Me)
            linksForm.ShowDialog()
        Else
            Dim helpDialog As New MessageDialog()
            helpDialog.Tag = CallByName(sender, ResourceStrings.StringTable.GetString(36224), CallType.Get)
            helpDialog.ShowDialog()
        End If
    End Sub
End Class
