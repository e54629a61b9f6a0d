' Rewrites text cells with ToSimplifiedChinese across the selection, the active sheet or the whole
' workbook, as chosen by radio buttons. The affected range or workbook is backed up through
' UndoRecord before any cell changes, and the operation is recorded afterwards. chk_PLnotClosing
' then decides whether the form closes or stays active.
Imports Microsoft.Office.Interop

Partial Public Class ExcelToolboxForm11
    Inherits System.Windows.Forms.Form

    Private Sub OnConvertClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command43.Click
        Dim cell, rng As Excel.Range
        ' A negative GetKeyState(17) result shows a MessageDialog with text read from a sender
        ' property and skips the conversion.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim dialog As New MessageDialog
            dialog.Text = CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get)
            dialog.Show()
            Exit Sub
        End If
        Try
            Dim sht As Excel.Worksheet = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
            Dim app As Excel.Application = ExcelTools.ExcelHelper.ExcelApp
            If SelectionRadio.Checked Then
                ' Intersecting with UsedRange skips blank cells and gives Nothing when nothing
                ' overlaps, so the method returns before any backup.
                rng = app.Intersect(CType(app.Selection, Excel.Range), sht.UsedRange)
                If rng Is Nothing Then Exit Sub
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(rng, 0)
                For Each cell In rng
                    ' Only values whose TypeName matches the localized string are converted;
                    ' others stay unchanged.
                    If TypeName(cell.Value) = CStr(GetLocalizedString(11418)) Then
                        cell.Value = ToSimplifiedChinese(cell.Value)
                    End If
                Next
                rng = Nothing
            End If
            If ActiveSheetRadio.Checked Then
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(sht.UsedRange, 0)
                For Each cell In sht.UsedRange
                    If TypeName(cell.Value) = CStr(GetLocalizedString(11418)) Then
                        cell.Value = ToSimplifiedChinese(cell.Value)
                    End If
                Next
            End If
            If WorkbookRadio.Checked Then
                ExcelTools.ExcelHelper.UndoRecord.BackupWorkbook(app.ActiveWorkbook, 1)
                ' Reuses sht to walk every worksheet after a single workbook-wide backup.
                For Each sht In app.ActiveWorkbook.Worksheets
                    For Each cell In sht.UsedRange
                        If TypeName(cell.Value) = CStr(GetLocalizedString(11418)) Then
                            cell.Value = ToSimplifiedChinese(cell.Value)
                        End If
                    Next
                Next
            End If
            app = Nothing
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(GetLocalizedString(543356))
            MsgBox(GetLocalizedString(543374), MsgBoxStyle.Information, GetLocalizedString(3290))
            If Not Me.chk_PLnotClosing.Checked Then
                Me.Close()
            Else
                Me.Activate()
            End If
        Catch ex As Exception
            ' Any exception jumps here, skipping RecordOperation, the completion message and the
            ' close step.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub OnOptionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
