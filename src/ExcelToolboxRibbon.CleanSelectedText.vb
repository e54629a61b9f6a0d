' Ribbon click handler that rewrites every cell of the trimmed selection in place. With Yes, text
' cells are cleaned of nonprinting characters and trimmed, and those that then pass IsNumeric are
' stored as numbers. With No, numeric values become text by prefixing a looked-up string. The
' range is backed up before the loop, screen updating is off while cells change, and the operation
' is recorded only after all cells succeed.
Imports Microsoft.Office.Tools.Ribbon
Imports StringResources
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ExcelToolboxRibbon
    Inherits RibbonBase

    '清理选中单元格文本，数字文本与数值互换
    Private Sub CleanSelectedText(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles SixthButton2.Click
        Dim cellValue As Object
        Dim text As String
        ' A negative GetKeyState result means that key is held down; the handler then only opens
        ' the dialog tagged with the button's Tag and changes no cells.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim contentForm As New MessageDialog
            contentForm.Tag = sender.Tag
            contentForm.Show()
            Exit Sub
        End If
        Try
            Dim app As Excel.Application = ExcelTools.ExcelHelper.ExcelApp
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub
            Dim sheet As Excel.Worksheet = CType(app.ActiveSheet, Excel.Worksheet)
            ' Any selection whose type name differs from the looked-up one ends the handler
            ' without a message.
            If TypeName(app.Selection) <> StringLookup.GetString(1166) Then Exit Sub
            If sheet.ProtectContents Then
                MsgBox(StringLookup.GetString(316288), MsgBoxStyle.Information, StringLookup.GetString(1158))
                Exit Sub
            End If
            Dim targetRange As Excel.Range = ExcelTools.ExcelHelper.TrimRange(CType(app.Selection, Excel.Range), 3)
            If targetRange Is Nothing Then Exit Sub
            Dim answer As Integer = MsgBox(StringLookup.GetString(316324), MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, StringLookup.GetString(1158))
            ' MsgBox returns 6 for Yes, 7 for No and 2 for Cancel, so Cancel exits before anything
            ' is written and No takes the number-to-text branch.
            If answer = 2 Then Exit Sub
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            ' The backup is taken before any cell is written, so it holds the values from before
            ' the loop.
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(targetRange, 0)
            For Each cell As Excel.Range In targetRange
                cellValue = cell.Value
                If answer = 6 Then
                    If TypeName(cellValue) = StringLookup.GetString(16822) Then
                        text = ExcelTools.ExcelHelper.ExcelApp.WorksheetFunction.Clean(CStr(cellValue))
                        text = Trim(text)
                        If IsNumeric(text) Then
                            ' The looked-up text is removed, and CDbl reads the rest the way
                            ' IsNumeric accepted it.
                            text = Replace(text, StringLookup.GetString(13170), "", 1, -1, CompareMethod.Binary)
                            cell.Value = CDbl(text)
                        Else
                            ' Assigning the current value as the formula replaces any formula in
                            ' the cell with its result.
                            cell.Formula = cell.Value
                        End If
                    Else
                        cell.Formula = cell.Value
                    End If
                Else
                    If IsNumeric(cellValue) Then
                        ' For example, a value of 12.5 becomes the looked-up prefix followed by
                        ' "12.5".
                        cell.Value = StringLookup.GetString(64794) & CStr(cellValue)
                    Else
                        cell.Formula = cell.Value
                    End If
                End If
            Next
            app = Nothing
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(StringLookup.GetString(316430))
        Catch ex As Exception
            ' Cells changed before the exception keep their new values, and no operation is
            ' recorded for them.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            MsgBox(ex.Message, MsgBoxStyle.Information, StringLookup.GetString(1158))
        End Try
    End Sub

End Class
