' Ribbon handlers for merged cells in the used part of the current selection: one unmerges merged
' areas and fills each cell with the area's first value, the other writes to column 2 of marker
' rows and passes that cell a range spanning to the last column, and the third opens a help form.
' Each handler first checks a key state and, when the key is down, shows a MessageDialog tagged
' with the calling control instead of doing its work. The two range handlers pass the affected
' range to SaveRangeState before changing cells, call RecordAction with a table string after a
' full run, and show any exception's message in a message box.
Imports System.Text
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Tools.Ribbon
Imports XL = Microsoft.Office.Interop.Excel
Imports VB = Microsoft.VisualBasic

Partial Public Class ToolboxRibbon
    Inherits RibbonBase

    Private Sub UnmergeAndFillSelection(e As Object, m As RibbonControlEventArgs)
        Dim found As Boolean
        Dim cell As XL.Range
        Dim address As String
        Dim addresses() As String
        Dim i As Integer
        Dim rng As XL.Range
        Dim value As Object
        Dim sheet As XL.Worksheet
        ' GetKeyState returns a negative value while the key is held, so holding key code 17
        ' replaces the command with a dialog carrying the control's Tag.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim f As New MessageDialog()
            f.Tag = e.Tag
            f.Show()
            Return
        End If
        Try
            Dim app As XL.Application = ExcelTools.ExcelHelper.ExcelApp
            sheet = CType(app.ActiveSheet, XL.Worksheet)
            ' The handler stops silently unless the selection's type name equals a string from the
            ' table, and only then casts the selection to a Range.
            If TypeName(app.Selection) <> StringTable.StringTable.GetString(16976) Then
                Return
            End If
            ' Intersect returns Nothing when the selection lies wholly outside the used range,
            ' which ends the handler.
            rng = app.Intersect(CType(app.Selection, XL.Range), sheet.UsedRange)
            If rng Is Nothing Then
                Return
            End If
            ExcelHelpers.RangeOps.SaveRangeState(rng, 0)
            ' Slot 0 is never used and the last slot is always an empty spare, so the array holds
            ' UBound - 1 addresses; it starts with one spare at index 1.
            ReDim addresses(1)
            ' Every cell of a merged area reports the same MergeArea address, so the linear search
            ' below keeps each area once.
            For Each cell In rng
                If CBool(cell.MergeCells) Then
                    address = cell.MergeArea.Address(False, False, XL.XlReferenceStyle.xlA1)
                    found = False
                    For i = 1 To UBound(addresses)
                        If addresses(i) = address Then
                            found = True
                            Exit For
                        End If
                    Next
                    If Not found Then
                        ' The address goes into the spare slot, then a new empty spare is added;
                        ' after two distinct areas UBound is 3.
                        addresses(UBound(addresses)) = address
                        ReDim Preserve addresses(UBound(addresses) + 1)
                    End If
                End If
            Next
            ' UBound still being 1 means no merged cell was found, so an information message is
            ' shown instead.
            If UBound(addresses) = 1 Then
                MsgBox(StringTable.StringTable.GetString(16990), MsgBoxStyle.Information, StringTable.StringTable.GetString(16674))
                Return
            End If
            For i = 1 To UBound(addresses) - 1
                rng = app.Range(addresses(i))
                ' The property is read from the area's top-left cell before UnMerge, which would
                ' leave the other cells empty.
                value = CallByName(rng.Cells(1), StringTable.StringTable.GetString(17020), CallType.Get)
                rng.UnMerge()
                For Each cell In rng
                    cell.Value = value
                Next
            Next
            app = Nothing
            ExcelHelpers.RangeOps.RecordAction(StringTable.StringTable.GetString(5984))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, StringTable.StringTable.GetString(16674))
        End Try
    End Sub

    ''' <summary>
    ''' Handles a selection whose first column holds marker rows, treating each run of unmarked rows
    ''' next to a marker as its group.
    ''' </summary>
    Private Sub MergeRepeatedCellGroups(e As Object, m As RibbonControlEventArgs)
        Dim lastRow As Integer
        Dim i As Integer
        Dim foundIndex As Integer
        Dim answer As Integer
        Dim rowCount As Integer
        Dim colCount As Integer
        Dim rng As XL.Range
        Dim text As String
        Dim markRows() As Integer
        Dim sheet As XL.Worksheet
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim f As New MessageDialog()
            f.Tag = e.Tag
            f.Show()
            Return
        End If
        Try
            Dim app As XL.Application = ExcelTools.ExcelHelper.ExcelApp
            sheet = CType(app.ActiveSheet, XL.Worksheet)
            If TypeName(app.Selection) <> StringTable.StringTable.GetString(16976) Then
                Return
            End If
            rng = app.Intersect(CType(app.Selection, XL.Range), sheet.UsedRange)
            If rng Is Nothing Then
                Return
            End If
            ExcelHelpers.RangeOps.SaveRangeState(rng, 0)
            ' markRows keeps its row offsets from index 1; index 0 is a placeholder, so UBound
            ' equals the count of marks.
            ReDim markRows(0)
            rowCount = rng.Rows.Count
            colCount = rng.Columns.Count
            For i = 1 To rowCount
                text = CStr(CallByName(rng.Cells(i, 1), StringTable.StringTable.GetString(17020), CallType.Get))
                text = Replace(text, StringTable.StringTable.GetString(17034), "")
                ' A row counts as marked when its text, after a table string is removed, equals
                ' the marker or begins or ends with it in its first or last two characters.
                If text = StringTable.StringTable.GetString(17040) Or Left(text, 2) = StringTable.StringTable.GetString(17040) Or Right(text, 2) = StringTable.StringTable.GetString(17040) Then
                    ReDim Preserve markRows(UBound(markRows) + 1)
                    markRows(UBound(markRows)) = i
                End If
            Next
            foundIndex = 0
            ' With no marker in the first column, the whole range is searched cell by cell in
            ' Cells(i) order for the first marked cell.
            If UBound(markRows) = 0 Then
                For i = 1 To rng.Cells.Count
                    text = CStr(CallByName(rng.Cells(i), StringTable.StringTable.GetString(17020), CallType.Get))
                    text = Replace(text, StringTable.StringTable.GetString(17034), "")
                    If text = StringTable.StringTable.GetString(17040) Or Left(text, 2) = StringTable.StringTable.GetString(17040) Or Right(text, 2) = StringTable.StringTable.GetString(17040) Then
                        foundIndex = i
                        Exit For
                    End If
                Next
                If foundIndex = 0 Then
                    MsgBox(StringTable.StringTable.GetString(17048), MsgBoxStyle.Information, StringTable.StringTable.GetString(16674))
                    Return
                End If
                ' The user must confirm the found cell before the range is narrowed to it; any
                ' answer but Yes stops the handler.
                answer = MsgBox(StringTable.StringTable.GetString(17078) & StringTable.StringTable.GetString(17114) + CallByName(rng.Cells(foundIndex), StringTable.StringTable.GetString(16704), CallType.Get, False, False) + StringTable.StringTable.GetString(17122) + StringTable.StringTable.GetString(17148) + StringTable.StringTable.GetString(17156), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, StringTable.StringTable.GetString(16674))
                If answer <> MsgBoxResult.Yes Then
                    Return
                End If
                ' The property read is used as an absolute column number: subtracting rng.Column
                ' and adding 1 gives the offset, so a range starting in column 3 with the find in
                ' column 5 is rebuilt from offset 3 to the original last row and column, and the
                ' first column is then rescanned.
                rng = app.Range(rng.Cells(1, CInt(CallByName(rng.Cells(foundIndex), StringTable.StringTable.GetString(17182), CallType.Get)) - rng.Column + 1), rng.Cells(rowCount, colCount))
                If rng Is Nothing Then
                    Return
                End If
                ReDim markRows(0)
                rowCount = rng.Rows.Count
                colCount = rng.Columns.Count
                For i = 1 To rowCount
                    text = CStr(CallByName(rng.Cells(i, 1), StringTable.StringTable.GetString(17020), CallType.Get))
                    text = Replace(text, StringTable.StringTable.GetString(17034), "")
                    If text = StringTable.StringTable.GetString(17040) Or Left(text, 2) = StringTable.StringTable.GetString(17040) Or Right(text, 2) = StringTable.StringTable.GetString(17040) Then
                        ReDim Preserve markRows(UBound(markRows) + 1)
                        markRows(UBound(markRows)) = i
                    End If
                Next
            End If
            ' When row 1 is marked and the count of marks equals the row count, every row is a
            ' marker, no group remains, and a critical message ends the run.
            If markRows(1) = 1 And UBound(markRows) = rowCount Then
                MsgBox(StringTable.StringTable.GetString(17198), MsgBoxStyle.Critical, StringTable.StringTable.GetString(16674))
                Return
            End If
            For i = 1 To UBound(markRows)
                ' A mark on row 1 makes each mark head the rows below it: with 10 rows and marks 1
                ' and 5, the groups are rows 2-4 and 6-10.
                If markRows(1) = 1 Then
                    If i < UBound(markRows) Then
                        lastRow = markRows(i + 1) - 1
                    Else
                        lastRow = rowCount
                    End If
                    ' Adjacent marks give an empty group, so the column-2 cell is only set when at
                    ' least one row lies between them.
                    If lastRow > markRows(i) Then
                        ' The value written is a table string, the group's column-2 address, and a
                        ' closing table string.
                        CallByName(rng.Cells(markRows(i), 2), StringTable.StringTable.GetString(16734), CallType.Let, StringTable.StringTable.GetString(16898) & app.Range(rng.Cells(markRows(i) + 1, 2), rng.Cells(lastRow, 2)).Address(False, False, XL.XlReferenceStyle.xlA1) & StringTable.StringTable.GetString(16770))
                    End If
                    ' The method is only called on the column-2 cell when the range is wider than
                    ' two columns, passing the span from column 2 to the last column of the marker
                    ' row.
                    If colCount > 2 Then
                        CallByName(rng.Cells(markRows(i), 2), StringTable.StringTable.GetString(16912), CallType.Method, app.Range(rng.Cells(markRows(i), 2), rng.Cells(markRows(i), colCount)))
                    End If
                Else
                    ' Otherwise each mark closes the rows above it: marks 4 and 9 give rows 1-3
                    ' and 5-8.
                    If i = 1 Then
                        lastRow = 1
                    Else
                        lastRow = markRows(i - 1) + 1
                    End If
                    If lastRow < markRows(i) Then
                        CallByName(rng.Cells(markRows(i), 2), StringTable.StringTable.GetString(16734), CallType.Let, StringTable.StringTable.GetString(16898) & app.Range(rng.Cells(lastRow, 2), rng.Cells(markRows(i) - 1, 2)).Address(False, False, XL.XlReferenceStyle.xlA1) & StringTable.StringTable.GetString(16770))
                    End If
                    If colCount > 2 Then
                        CallByName(rng.Cells(markRows(i), 2), StringTable.StringTable.GetString(16912), CallType.Method, app.Range(rng.Cells(markRows(i), 2), rng.Cells(markRows(i), colCount)))
                    End If
                End If
            Next
            app = Nothing
            ExcelHelpers.RangeOps.RecordAction(StringTable.StringTable.GetString(17284))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, StringTable.StringTable.GetString(16674))
        End Try
    End Sub

    ''' <summary>
    ''' Opens the help form with a fixed caption unless the key is held, in which case the tagged
    ''' MessageDialog opens instead.
    ''' </summary>
    Private Sub OpenHelpForm(e As Object, m As RibbonControlEventArgs)
        Dim f As HelpForm2
        Dim k As ToolForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            f = New HelpForm2()
            f.Text = "单元格内容提取"
            f.Show()
        Else
            k = New MessageDialog()
            k.Tag = e.Tag
            k.Show()
        End If
    End Sub

End Class
