' Collects the distinct, trimmed text values of a previously chosen range and applies
' MergeMatchingCells with them to one row number, on the active sheet, the selected sheets or
' every worksheet. Before anything changes, it checks for an open workbook, an optional column
' selection, the chosen range and a non-empty target row, and stops with a message if a check
' fails. It backs up the data for undo first, and turns screen updating off only around the edits.
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop.Excel
Partial Public Class ToolboxForm32
    Inherits System.Windows.Forms.Form

    Private Sub RunButtonClick(ByVal a As Object, ByVal b As System.EventArgs)
        Try
            Dim D_Sheet As Worksheet, D_Row As Integer, Rng As Range
            Dim t As List(Of String)
            Dim Item As String
            Dim tmp As String
            Dim isSet As Range
            Dim shs As Workbook
            Dim vt As Object
            ' With no workbook open, it returns without a message.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub
            isSet = Nothing
            If ZDY_R2.Checked Then
                If TypeName(ExcelTools.ExcelHelper.ExcelApp.Selection) <> ResourceLoader.StringResources.GetString(3388) Then
                    MsgBox(ResourceLoader.StringResources.GetString(25160), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    Exit Sub
                End If
                isSet = ExcelTools.ExcelHelper.ExcelApp.Selection
                ' Only the first area of a multi-area selection counts, widened to whole columns.
                isSet = isSet.Areas(1).EntireColumn
                ' The column option needs at least two columns.
                If isSet.Columns.Count = 1 Then
                    MsgBox(ToVariant(425350), MsgBoxStyle.Information, ToVariant(3290))
                    Exit Sub
                End If
            End If
            If _selectedRange Is Nothing Then
                MsgBox(ResourceLoader.StringResources.GetString(425388), MsgBoxStyle.Information, ToVariant(3290))
                Exit Sub
            End If
            shs = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook
            D_Sheet = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
            D_Row = CInt(GetZdyN1(Me).Value)
            Rng = D_Sheet.Rows(D_Row)
            ' A row outside the used range intersects to Nothing, so there is nothing to process.
            Rng = ExcelTools.ExcelHelper.ExcelApp.Intersect(D_Sheet.UsedRange, Rng)
            If Rng Is Nothing Then
                MsgBox(ResourceLoader.StringResources.GetString(425422), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If
            t = New List(Of String)
            vt = Nothing
            Item = ""
            ' Skips Nothing, error values and blanks, and keeps first-seen order; for example "
            ' A","B","A","" gives {"A","B"}.
            For iu As Integer = 1 To GetRangeCount(_selectedRange)
                vt = CallByName(_selectedRange.Cells(iu), CStr(ToVariant(10206)), CallType.Get)
                If vt IsNot Nothing Then
                    If Not ExcelToolbox.ToolboxModule.IsErrorValue(vt) Then
                        Item = Trim(CStr(vt))
                        If Item <> "" Then
                            If Not t.Contains(Item) Then
                                t.Add(Item)
                            End If
                        End If
                    End If
                End If
            Next
            If t.Count = 0 Then '没有取到数据
                MsgBox(ResourceLoader.StringResources.GetString(425466), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            tmp = ""
            If isSet IsNot Nothing Then
                ' Relative address with no $ signs, such as "B:D"; it stays empty when the column
                ' option is off.
                tmp = isSet.Address(False, False, XlReferenceStyle.xlA1)
            End If
            ' Index 0 backs up only the target row, while 1 and 2 back up the whole workbook. Any
            ' other index merges nothing but still records and reports.
            If ZDY_Combo1.SelectedIndex = 0 Then
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(Rng, 0)
                MergeMatchingCells(D_Sheet, D_Row, t, tmp)
            End If
            If ZDY_Combo1.SelectedIndex = 1 Then '多表
                ExcelTools.ExcelHelper.UndoRecord.BackupWorkbook(shs, 1)
                ' D_Sheet is reused as the loop variable, and D_Row is the same on every sheet.
                For Each D_Sheet In shs.Windows(1).SelectedSheets
                    MergeMatchingCells(D_Sheet, D_Row, t, tmp)
                Next
            End If
            If ZDY_Combo1.SelectedIndex = 2 Then
                ExcelTools.ExcelHelper.UndoRecord.BackupWorkbook(shs, 1)
                For Each D_Sheet In shs.Worksheets
                    MergeMatchingCells(D_Sheet, D_Row, t, tmp)
                Next
            End If
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(CStr(ToVariant(425520)))
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ' The form closes before the completion message shows.
            Me.Close()
            MsgBox(ResourceLoader.StringResources.GetString(425540), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
        Catch ex As Exception
            ' Restores both application flags whatever step failed.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
