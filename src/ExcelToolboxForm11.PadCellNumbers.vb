' Pads numeric cell values to a user-chosen width by prepending copies of a resource string, over
' the selection, the active sheet's used range or every worksheet of the active workbook.
' RunFormatting reads the width, backs up the target for undo and walks each cell through
' PadCellNumbers, which reports edits through a shared ByRef flag. After the loops it records the
' undo step and shows a notice only if that flag was set. OpenSettingsForm hands the radio and
' checkbox choices to another form and hides this one.
Imports System.Windows.Forms
Imports Microsoft.Office.Interop.Excel

Partial Public Class ExcelToolboxForm11
    Inherits System.Windows.Forms.Form

    Private Sub RunFormatting(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' A negative GetKeyState(17) result means that key is held down, so the click opens a help
        ' dialog tagged with the sender's property instead of running.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim helpForm As New MessageDialog()
            helpForm.Tag = CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get)
            helpForm.Show()
            Exit Sub
        End If

        ' Val turns blank or non-numeric input into 0, which the next check rejects, as it does
        ' negative widths; 10 is the prompt's default.
        Dim dgj As Integer = CInt(Val(InputBox(ResourceLoader.StringResources.GetString(545218), CStr(GetLocalizedString(429424)), 10)))
        If dgj <= 0 Then Exit Sub
        Dim changed As Boolean = False

        Try
            Dim pla As Worksheet
            Dim rng As Range

            With ExcelTools.ExcelHelper.ExcelApp
                If .Workbooks.Count = 0 Then Exit Sub
                pla = .ActiveSheet

                If SelectionRadio.Checked Then
                    ' Anything other than the expected selection type ends the run, leaving the
                    ' form open or closing it per chk_PLnotClosing.
                    If TypeName(.Selection) = CStr(GetLocalizedString(3388)) Then
                        rng = .Selection
                    Else
                        If chk_PLnotClosing.Checked Then
                            Me.Activate()
                        Else
                            Me.Close()
                        End If
                        Exit Sub
                    End If

                    ' Restricting to the used range keeps whole-column selections from looping
                    ' over empty cells.
                    rng = .Intersect(rng, pla.UsedRange)
                    If rng Is Nothing Then
                        If chk_PLnotClosing.Checked Then
                            Me.Activate()
                        Else
                            Me.Close()
                        End If
                        Exit Sub
                    End If

                    ExcelTools.ExcelHelper.UndoRecord.BackupRange(rng, 0)
                    For Each cell As Range In rng
                        PadCellNumbers(cell, dgj, changed)
                    Next
                End If

                ' The three scope checks are separate Ifs, not an ElseIf chain.
                If ActiveSheetRadio.Checked Then
                    rng = pla.UsedRange
                    ExcelTools.ExcelHelper.UndoRecord.BackupRange(rng, 0)
                    For Each cell As Range In rng
                        PadCellNumbers(cell, dgj, changed)
                    Next
                End If

                If WorkbookRadio.Checked Then
                    ExcelTools.ExcelHelper.UndoRecord.BackupWorkbook(.ActiveWorkbook, 1)
                    ' The loop reuses pla, replacing the active sheet captured earlier.
                    For Each pla In .ActiveWorkbook.Worksheets
                        rng = pla.UsedRange
                        If rng IsNot Nothing Then
                            For Each cell As Range In rng
                                PadCellNumbers(cell, dgj, changed)
                            Next
                        End If
                    Next
                End If

            End With

            ' The undo step is recorded even when no cell changed.
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(CStr(GetLocalizedString(361916)))

            If changed Then
                MsgBox(GetLocalizedString(545250), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
            End If

            If chk_PLnotClosing.Checked Then
                Me.Activate()
            Else
                Me.Close()
            End If
        Catch ex As Exception
            ' Any failure here shows the error and skips the close or activate step.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' Per-cell errors are caught here, so one bad cell reports an error and the caller's loop
    ''' continues with the next cell.
    ''' </summary>
    Private Sub PadCellNumbers(ByRef cell As Range, ByVal digits As Integer, ByRef changed As Boolean)
        Dim text As String
        Try
            Dim value As Object = cell.Value
            If value Is Nothing Then Exit Sub
            If IsErrorValue(value) Then Exit Sub
            If Not IsNumeric(value) Then Exit Sub

            text = CStr(value)
            ' Example: value 42 with digits 5 gives text "42" of length 2, so three copies of the
            ' resource string are prepended; a value already 5 or more characters long is left
            ' untouched. Signs and decimal points count toward the length.
            If Len(text) >= digits Then Exit Sub

            text = StrDup(digits - Len(text), ResourceLoader.StringResources.GetString(11050)) & text
            ' The number format is applied before the padded string is written.
            cell.NumberFormatLocal = ResourceLoader.StringResources.GetString(10676)
            cell.Value = text
            changed = True
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub OpenSettingsForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command84.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim helpForm As New MessageDialog()
            helpForm.Tag = CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get)
            helpForm.Show()
            Exit Sub
        End If

        Try
            Dim settingsForm As New CommentFormatForm()
            settingsForm.Tag = CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get)
            settingsForm.FirstRadio.Checked = SelectionRadio.Checked
            settingsForm.SecondRadio.Checked = ActiveSheetRadio.Checked
            settingsForm.ThirdRadio.Checked = WorkbookRadio.Checked
            settingsForm.chk_PLnotClosing.Checked = chk_PLnotClosing.Checked
            ' This form is hidden rather than closed and passed to the settings form through
            ' Instance before that form is shown.
            Me.Hide()
            settingsForm.Instance(Me)
            settingsForm.Show()
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
