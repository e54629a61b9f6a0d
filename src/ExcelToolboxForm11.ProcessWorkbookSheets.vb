' Two button handlers. Each first checks a key state and, if that key is held, shows a
' MessageDialog instead of doing its normal work. The first opens an options form, copies this
' form's scope choices into it and hides this form. The second asks a Yes/No/Cancel question,
' backs up the chosen scope for undo, then passes each cell to ReplaceTextInRange with the answer.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ExcelToolboxForm11
    Inherits System.Windows.Forms.Form

    Private Sub OpenOptionsDialog(sender As Object, e As EventArgs) Handles Button4.Click
        ' A negative key state means the queried key is down. The dialog is tagged with a property
        ' of the clicked control, whose name comes from a localized string.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim helpForm As New MessageDialog
            helpForm.Tag = CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get)
            helpForm.Show()
            Exit Sub
        End If
        Try
            Dim optionsForm As New ExcelToolboxForm21
            optionsForm.Tag = CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get)
            ' These copies make the options form open with the same scope and keep-open settings
            ' as this form.
            optionsForm.FwOption1.Checked = Me.SelectionRadio.Checked
            optionsForm.FwOption2.Checked = ActiveSheetRadio.Checked
            optionsForm.FwOption3.Checked = WorkbookRadio.Checked
            optionsForm.chk_PLnotClosing.Checked = chk_PLnotClosing.Checked
            ' This form is hidden before being handed to the options form through Instance.
            Me.Hide()
            optionsForm.Instance(Me)
            optionsForm.Show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ProcessWorkbookSheets(sender As Object, e As EventArgs) Handles Button14.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim helpForm As New MessageDialog
            helpForm.Tag = CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get)
            helpForm.Show()
            Exit Sub
        End If
        Try
            Dim app As Excel.Application
            Dim ws As Excel.Worksheet
            Dim target As Excel.Range
            Dim cell As Excel.Range
            Dim answer As Integer
            Dim replaceFlag As Boolean

            ' With no workbook open there is no ActiveSheet to read, so the handler does nothing.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub
            ws = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
            replaceFlag = True
            ' Yes keeps replaceFlag True, No sets it False, and Cancel leaves before anything is
            ' changed.
            answer = MsgBox(GetLocalizedString(545350), MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question)
            Select Case answer
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.No
                    replaceFlag = False
            End Select

            ' Protection is checked up front only for single-sheet scopes; the workbook scope
            ' instead skips each protected sheet in its loop.
            If SelectionRadio.Checked OrElse ActiveSheetRadio.Checked Then
                If ws.ProtectContents Then
                    MsgBox(GetLocalizedString(18258), MsgBoxStyle.Information, GetLocalizedString(3290))
                    Exit Sub
                End If
            End If

            app = ExcelTools.ExcelHelper.ExcelApp
            app.ScreenUpdating = False

            If SelectionRadio.Checked Then
                ' Intersect confines the selection to the used range, so a whole-column selection
                ' does not walk empty cells. It returns Nothing when the two do not overlap, and
                ' screen updating is restored before leaving.
                target = app.Intersect(app.Selection, ws.UsedRange)
                If target Is Nothing Then
                    app.ScreenUpdating = True
                    Exit Sub
                End If
                ' The backup is taken before any cell is passed on, so the undo record holds the
                ' prior values.
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(target, 0)
                For Each cell In target
                    ReplaceTextInRange(cell, replaceFlag)
                Next
                cell = Nothing
            End If

            If ActiveSheetRadio.Checked Then
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(ws.UsedRange, 0)
                For Each cell In ws.UsedRange
                    ReplaceTextInRange(cell, replaceFlag)
                Next
            End If

            If WorkbookRadio.Checked Then
                ExcelTools.ExcelHelper.UndoRecord.BackupWorkbook(ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook, 1)
                ' The ws variable is reused here to walk every worksheet of the active workbook.
                For Each ws In app.ActiveWorkbook.Worksheets
                    If Not ws.ProtectContents Then
                        For Each cell In ws.UsedRange
                            ReplaceTextInRange(cell, replaceFlag)
                        Next
                    End If
                Next
            End If

            app.ScreenUpdating = True
            app = Nothing
            ' The undo record is labelled only after every scope has been processed.
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(CStr(GetLocalizedString(361898)))
            If chk_PLnotClosing.Checked Then
                Me.Activate()
            Else
                Me.Close()
            End If
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
