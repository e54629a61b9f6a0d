Namespace Global.ExcelTools
    Partial Friend Module ExcelHelper
        ''' <summary>
        ''' The undo record that the tools write around a change: the cells of a range or of every
        ''' sheet of a workbook are kept as they were before the change (their formulas, so
        ''' constants and formulas both come back), then the change is named when it is done.
        ''' </summary>
        Public NotInheritable Class UndoRecord
            Public Class Entry
                Public Name As String
                Public ReadOnly Cells As New List(Of KeyValuePair(Of Excel.Range, Object))
            End Class

            Private Shared _pending As New Entry
            Public Shared ReadOnly Entries As New List(Of Entry)

            ''' <summary>Keeps the range's formulas as they are now; the mode is the caller's kind of change.</summary>
            Public Shared Sub BackupRange(ByVal rng As Excel.Range, ByVal mode As Integer)
                If rng Is Nothing Then Exit Sub
                For Each area As Excel.Range In rng.Areas
                    _pending.Cells.Add(New KeyValuePair(Of Excel.Range, Object)(area, area.Formula))
                Next
            End Sub

            ''' <summary>Keeps the used range of every worksheet of the workbook.</summary>
            Public Shared Sub BackupWorkbook(ByVal wb As Excel.Workbook, ByVal mode As Integer)
                If wb Is Nothing Then Exit Sub
                For Each sht As Excel.Worksheet In wb.Worksheets
                    BackupRange(sht.UsedRange, mode)
                Next
            End Sub

            ''' <summary>Keeps whole rows (isRow) or whole columns of the range before they are deleted.</summary>
            Public Shared Sub RecordDeletion(ByVal rng As Excel.Range, ByVal isRow As Boolean)
                If rng Is Nothing Then Exit Sub
                BackupRange(If(isRow, rng.EntireRow, rng.EntireColumn), 0)
            End Sub

            ''' <summary>Writes back the cells of the last named change and forgets it; False when there is none.</summary>
            Public Shared Function UndoLast() As Boolean
                If Entries.Count = 0 Then Return False
                Dim last As Entry = Entries(Entries.Count - 1)
                Entries.RemoveAt(Entries.Count - 1)
                For i As Integer = last.Cells.Count - 1 To 0 Step -1
                    last.Cells(i).Key.Formula = last.Cells(i).Value
                Next
                Return True
            End Function

            ''' <summary>The cells of the range that hold constants (no formulas, no blanks); Nothing when there are none.</summary>
            Public Shared Function GetConstantCells(ByVal rng As Excel.Range) As Excel.Range
                Try
                    Return rng.SpecialCells(Excel.XlCellType.xlCellTypeConstants)
                Catch ex As Exception
                    Return Nothing
                End Try
            End Function

            ''' <summary>The cells of the range that are not in hidden rows or columns; Nothing when there are none.</summary>
            Public Shared Function GetVisibleCells(ByVal rng As Excel.Range) As Excel.Range
                Try
                    Return rng.SpecialCells(Excel.XlCellType.xlCellTypeVisible)
                Catch ex As Exception
                    Return Nothing
                End Try
            End Function

            ''' <summary>Names the change whose cells were kept and closes its record.</summary>
            Public Shared Sub RecordOperation(ByVal name As String)
                _pending.Name = name
                Entries.Add(_pending)
                _pending = New Entry
            End Sub
        End Class

        ''' <summary>The name of the active workbook's worksheet at the index (1 = the first).</summary>
        Public Function GetSheetByIndex(ByVal index As Integer) As String
            Return CType(ExcelApp.ActiveWorkbook.Worksheets(index), Excel.Worksheet).Name
        End Function

        ''' <summary>True for a text that reads as a number ("12", "3.5"), which a tool writes back as a number.</summary>
        Public Function IsTextNumber(ByVal value As Object) As Boolean
            Return TypeOf value Is String AndAlso IsNumeric(value)
        End Function

        ''' <summary>A text that reads as a number becomes that number (with convert); any other value comes back as it is.</summary>
        Public Function TextToNumberOrOtherObject(ByVal value As Object, Optional ByVal convert As Boolean = True) As Object
            If convert AndAlso IsTextNumber(value) Then Return CDbl(value)
            Return value
        End Function

        ''' <summary>The undo button of a tool window: brings back the cells of the last change the tools made.</summary>
        Public Sub UndoLastChange(ByVal form As Form)
            UndoRecord.UndoLast()
        End Sub

        ''' <summary>Where a tool window opens: the middle of the screen's working area.</summary>
        Public Function GetFormLocation(ByVal form As Form) As Point
            Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
            Return New Point(area.Left + (area.Width - form.Width) \ 2, area.Top + (area.Height - form.Height) \ 2)
        End Function

        ''' <summary>Places a tool window in the middle of the screen's working area.</summary>
        Public Sub CenterForm(ByVal form As Form)
            form.StartPosition = FormStartPosition.Manual
            form.Location = GetFormLocation(form)
        End Sub
    End Module
End Namespace
