' Stand-in for Excel's interop library, written for this project (the host program can't be had):
Imports Microsoft.VisualBasic.CompilerServices
' a range is one or more rectangular areas of a worksheet's cells; values and formats live in the worksheet.
Imports System.Globalization
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel

    Friend Interface IStyleTarget
        Function GetStyle(name As String) As Object
        Sub SetStyle(name As String, value As Object)
    End Interface

    Partial Public Class Range
        Implements IEnumerable, IStyleTarget, IConvertible

        Friend ReadOnly Sheet As Worksheet
        Friend ReadOnly AreaList As List(Of Area)
        ''' <summary>0: a range of cells; 1: its rows (Rows); 2: its columns (Columns).</summary>
        Friend ReadOnly Mode As Integer

        Friend Sub New(sheet As Worksheet, areas As IEnumerable(Of Area), Optional mode As Integer = 0)
            Me.Sheet = sheet
            AreaList = areas.ToList()
            Me.Mode = mode
        End Sub

        Friend Sub New(sheet As Worksheet, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            Me.New(sheet, {New Area(r1, c1, r2, c2)})
        End Sub

        Friend ReadOnly Property First As Area
            Get
                Return AreaList(0)
            End Get
        End Property

        Friend Function CellAt(r As Integer, c As Integer) As Range
            Return New Range(Sheet, r, c, r, c)
        End Function

        ''' <summary>Every cell of every area, row by row.</summary>
        Friend Iterator Function CellPositions() As IEnumerable(Of (R As Integer, C As Integer))
            For Each a In AreaList
                For r = a.R1 To a.R2
                    For c = a.C1 To a.C2
                        Yield (r, c)
                    Next
                Next
            Next
        End Function

        Friend ReadOnly Property IsLarge As Boolean
            Get
                Return AreaList.Sum(Function(a) CLng(a.Rows) * a.Cols) > 200000
            End Get
        End Property

        ''' <summary>The stored cells inside the range (all that matter for a large range).</summary>
        Friend Function StoredKeys() As List(Of Long)
            Return Sheet.Store.Keys.Where(Function(k) AreaList.Any(Function(a) a.Contains(KeyRow(k), KeyCol(k)))).ToList()
        End Function

        Public ReadOnly Property Application As Application
            Get
                Return Sheet.Application
            End Get
        End Property

        Public ReadOnly Property Parent As Object
            Get
                Return Sheet
            End Get
        End Property

        Public ReadOnly Property Worksheet As Worksheet
            Get
                Return Sheet
            End Get
        End Property

        Public ReadOnly Property Row As Integer
            Get
                Return First.R1
            End Get
        End Property

        Public ReadOnly Property Column As Integer
            Get
                Return First.C1
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return CInt(CountLarge)
            End Get
        End Property

        Public ReadOnly Property CountLarge As Object
            Get
                Select Case Mode
                    Case 1 : Return CLng(AreaList.Sum(Function(a) a.Rows))
                    Case 2 : Return CLng(AreaList.Sum(Function(a) a.Cols))
                End Select
                Return AreaList.Sum(Function(a) CLng(a.Rows) * a.Cols)
            End Get
        End Property

        Public ReadOnly Property Areas As Areas
            Get
                Return New Areas(AreaList.Select(Function(a) New Range(Sheet, {a})))
            End Get
        End Property

        ' ---- cells, rows, columns ----

        ''' <summary>The default member: a cell by row and column (relative to the range), the n-th cell,
        ''' or the n-th row or column of a Rows or Columns range.</summary>
        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                Return ItemRange(RowIndex, ColumnIndex)
            End Get
            Set(value As Object)
                ItemRange(RowIndex, ColumnIndex).Value = value
            End Set
        End Property

        Private Function ItemRange(rowIndex As Object, columnIndex As Object) As Range
            Dim a = First
            If IsMissing(columnIndex) Then
                If TypeOf rowIndex Is String Then
                    Dim rel = ParseArea(CStr(rowIndex))
                    Select Case Mode
                        Case 1 : Return New Range(Sheet, {New Area(a.R1 + rel.R1 - 1, a.C1, a.R1 + rel.R2 - 1, a.C2)}, 1)
                        Case 2 : Return New Range(Sheet, {New Area(a.R1, a.C1 + rel.C1 - 1, a.R2, a.C1 + rel.C2 - 1)}, 2)
                    End Select
                    Return New Range(Sheet, a.R1 + rel.R1 - 1, a.C1 + rel.C1 - 1, a.R1 + rel.R2 - 1, a.C1 + rel.C2 - 1)
                End If
                Dim n = CLng(rowIndex)
                Select Case Mode
                    Case 1 : Return New Range(Sheet, {New Area(CInt(a.R1 + n - 1), a.C1, CInt(a.R1 + n - 1), a.C2)}, 1)
                    Case 2 : Return New Range(Sheet, {New Area(a.R1, CInt(a.C1 + n - 1), a.R2, CInt(a.C1 + n - 1))}, 2)
                End Select
                Return CellAt(CInt(a.R1 + (n - 1) \ a.Cols), CInt(a.C1 + (n - 1) Mod a.Cols))
            End If
            If Mode <> 0 Then Return New Range(Sheet, AreaList).ItemRange(rowIndex, columnIndex)
            Dim col = If(TypeOf columnIndex Is String, ColumnNumber(CStr(columnIndex)), CInt(columnIndex))
            Return CellAt(a.R1 + CInt(rowIndex) - 1, a.C1 + col - 1)
        End Function

        ''' <summary>The range's cells; Cells(row, column) goes through Item, as in Excel.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Sheet, AreaList)
            End Get
        End Property

        ''' <summary>The range's rows; Rows(n) is the n-th (Rows("2:3") some) of them.</summary>
        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Sheet, AreaList, 1)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Sheet, AreaList, 2)
            End Get
        End Property

        Public ReadOnly Property EntireRow As Range
            Get
                Return New Range(Sheet, AreaList.Select(Function(a) New Area(a.R1, 1, a.R2, MaxCols)), 1)
            End Get
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(Sheet, AreaList.Select(Function(a) New Area(1, a.C1, MaxRows, a.C2)), 2)
            End Get
        End Property

        Public ReadOnly Property Offset(Optional RowOffset As Object = Nothing, Optional ColumnOffset As Object = Nothing) As Range
            Get
                Dim dr = If(IsMissing(RowOffset), 0, CInt(RowOffset)), dc = If(IsMissing(ColumnOffset), 0, CInt(ColumnOffset))
                ' Nothing checks that the shifted area stays on the sheet: an offset past row 1 or
                ' column 1, or past the last row or column, still gives a range here, while Excel
                ' raises an error.
                Return New Range(Sheet, AreaList.Select(Function(a) New Area(a.R1 + dr, a.C1 + dc, a.R2 + dr, a.C2 + dc)))
            End Get
        End Property

        Public ReadOnly Property Resize(Optional RowSize As Object = Nothing, Optional ColumnSize As Object = Nothing) As Range
            Get
                Dim a = First
                Dim rows = If(IsMissing(RowSize), a.Rows, CInt(RowSize)), cols = If(IsMissing(ColumnSize), a.Cols, CInt(ColumnSize))
                Return New Range(Sheet, a.R1, a.C1, a.R1 + rows - 1, a.C1 + cols - 1)
            End Get
        End Property

        ''' <summary>Ctrl+arrow from the top-left cell: to the edge of the block of filled cells, or to the
        ''' next filled cell, or to the sheet's edge.</summary>
        Public ReadOnly Property [End](Direction As XlDirection) As Range
            Get
                Dim dr = 0, dc = 0
                Select Case Direction
                    Case XlDirection.xlUp : dr = -1
                    Case XlDirection.xlDown : dr = 1
                    Case XlDirection.xlToLeft : dc = -1
                    Case Else : dc = 1
                End Select
                Dim r = First.R1, c = First.C1
                Dim inside = Function(rr As Integer, cc As Integer) rr >= 1 AndAlso rr <= MaxRows AndAlso cc >= 1 AndAlso cc <= MaxCols
                If Not inside(r + dr, c + dc) Then Return CellAt(r, c)
                If Sheet.HasContent(r, c) AndAlso Sheet.HasContent(r + dr, c + dc) Then
                    While inside(r + dr, c + dc) AndAlso Sheet.HasContent(r + dr, c + dc)
                        r += dr : c += dc
                    End While
                    Return CellAt(r, c)
                End If
                Dim used = Sheet.UsedArea()
                r += dr : c += dc
                While Not Sheet.HasContent(r, c)
                    If Not inside(r + dr, c + dc) Then Exit While
                    ' Past the used area there is nothing to find: jump to its edge or to the sheet's.
                    If dr = -1 AndAlso r > used.R2 + 1 Then r = used.R2 + 1 : Continue While
                    If dc = -1 AndAlso c > used.C2 + 1 Then c = used.C2 + 1 : Continue While
                    If dr = 1 AndAlso r >= used.R2 Then r = MaxRows : Exit While
                    If dc = 1 AndAlso c >= used.C2 Then c = MaxCols : Exit While
                    r += dr : c += dc
                End While
                Return CellAt(r, c)
            End Get
        End Property

        ''' <summary>The block around the top-left cell bounded by empty rows and columns.</summary>
        Public ReadOnly Property CurrentRegion As Range
            Get
                Dim a = First
                Dim grown = True
                While grown
                    grown = False
                    If a.R1 > 1 AndAlso RowHasContent(a.R1 - 1, a.C1 - 1, a.C2 + 1) Then a.R1 -= 1 : grown = True
                    If a.R2 < MaxRows AndAlso RowHasContent(a.R2 + 1, a.C1 - 1, a.C2 + 1) Then a.R2 += 1 : grown = True
                    If a.C1 > 1 AndAlso ColHasContent(a.C1 - 1, a.R1 - 1, a.R2 + 1) Then a.C1 -= 1 : grown = True
                    If a.C2 < MaxCols AndAlso ColHasContent(a.C2 + 1, a.R1 - 1, a.R2 + 1) Then a.C2 += 1 : grown = True
                End While
                ' A lone empty cell stays itself; a block loses empty outer rows and columns it started with.
                Return New Range(Sheet, {a})
            End Get
        End Property

        Private Function RowHasContent(r As Integer, c1 As Integer, c2 As Integer) As Boolean
            For c = Math.Max(1, c1) To Math.Min(MaxCols, c2)
                If Sheet.HasContent(r, c) Then Return True
            Next
            Return False
        End Function

        Private Function ColHasContent(c As Integer, r1 As Integer, r2 As Integer) As Boolean
            For r = Math.Max(1, r1) To Math.Min(MaxRows, r2)
                If Sheet.HasContent(r, c) Then Return True
            Next
            Return False
        End Function

        Public ReadOnly Property Address(Optional RowAbsolute As Boolean = True, Optional ColumnAbsolute As Boolean = True,
                                         Optional ReferenceStyle As XlReferenceStyle = XlReferenceStyle.xlA1,
                                         Optional External As Boolean = False, Optional RelativeTo As Object = Nothing) As String
            Get
                Dim parts As New List(Of String)
                For Each a In AreaList
                    If ReferenceStyle = XlReferenceStyle.xlR1C1 Then
                        Dim baseR = 0, baseC = 0
                        If TypeOf RelativeTo Is Range Then baseR = CType(RelativeTo, Range).Row : baseC = CType(RelativeTo, Range).Column
                        Dim one = Function(r As Integer, c As Integer) _
                            If(RowAbsolute, "R" & r, If(r = baseR, "R", "R[" & (r - baseR) & "]")) &
                            If(ColumnAbsolute, "C" & c, If(c = baseC, "C", "C[" & (c - baseC) & "]"))
                        parts.Add(one(a.R1, a.C1) & If(a.Rows * a.Cols > 1, ":" & one(a.R2, a.C2), ""))
                    Else
                        parts.Add(AreaAddress(a, RowAbsolute, ColumnAbsolute))
                    End If
                Next
                Dim text = String.Join(",", parts)
                If External Then text = Sheet.QualifiedName(True) & "!" & text
                Return text
            End Get
        End Property

        ' ---- values ----

        Private Function Grid(read As Func(Of Integer, Integer, Object)) As Object
            Dim a = First
            If a.Rows = 1 AndAlso a.Cols = 1 Then Return read(a.R1, a.C1)
            Dim arr = Array.CreateInstance(GetType(Object), {a.Rows, a.Cols}, {1, 1})
            For r = a.R1 To a.R2
                For c = a.C1 To a.C2
                    arr.SetValue(read(r, c), r - a.R1 + 1, c - a.C1 + 1)
                Next
            Next
            Return arr
        End Function

        ''' <summary>Writes a scalar to every cell, or an array cell by cell (a 1-D array fills a row).</summary>
        Private Sub Fill(value As Object, write As Action(Of Integer, Integer, Object))
            Dim arr = TryCast(value, Array)
            If arr Is Nothing OrElse TypeOf value Is String Then
                For Each p In CellPositions()
                    write(p.R, p.C, value)
                Next
                Return
            End If
            For Each a In AreaList
                For r = a.R1 To a.R2
                    For c = a.C1 To a.C2
                        Dim i = r - a.R1, j = c - a.C1
                        Dim item As Object
                        If arr.Rank = 1 Then
                            Dim n = arr.GetLength(0)
                            item = If(n = 1, arr.GetValue(arr.GetLowerBound(0)), If(j < n, arr.GetValue(arr.GetLowerBound(0) + j), "#N/A"))
                            If i > 0 AndAlso a.Rows > 1 AndAlso n > 0 Then item = If(j < n, arr.GetValue(arr.GetLowerBound(0) + j), "#N/A")
                        Else
                            Dim n0 = arr.GetLength(0), n1 = arr.GetLength(1)
                            Dim ii = If(n0 = 1, 0, i), jj = If(n1 = 1, 0, j)
                            item = If(ii < n0 AndAlso jj < n1, arr.GetValue(arr.GetLowerBound(0) + ii, arr.GetLowerBound(1) + jj), "#N/A")
                        End If
                        write(r, c, item)
                    Next
                Next
            Next
        End Sub

        Public Property Value(Optional RangeValueDataType As Object = Nothing) As Object
            Get
                Return Grid(Function(r, c) Sheet.CellValue(r, c))
            End Get
            Set(v As Object)
                ' RangeValueDataType is ignored in this stub, in reading and writing alike; Excel
                ' uses it to take or give the range as XML spreadsheet data instead of plain
                ' values.
                Fill(v, AddressOf Sheet.SetCellInput)
            End Set
        End Property

        Public Property Value2 As Object
            Get
                Return Grid(Function(r, c)
                                Dim v = Sheet.CellValue(r, c)
                                Return If(TypeOf v Is Date, CDate(v).ToOADate(), v)
                            End Function)
            End Get
            Set(v As Object)
                Fill(v, AddressOf Sheet.SetCellInput)
            End Set
        End Property

        Public Property Formula As Object
            Get
                Return Grid(Function(r, c)
                                Dim cell = Sheet.GetCell(r, c)
                                If cell Is Nothing Then Return ""
                                Return If(cell.Formula, GeneralText(cell.Value))
                            End Function)
            End Get
            Set(v As Object)
                Fill(v, AddressOf Sheet.SetCellInput)
            End Set
        End Property

        Public ReadOnly Property Text As Object
            Get
                ' Only the top-left cell is formatted here. Excel returns Null for a range whose
                ' cells show different text, and shows # marks when the column is too narrow for
                ' the number.
                Return FormatValue(Sheet.CellValue(First.R1, First.C1), CStr(Sheet.CellStyle(First.R1, First.C1, "NumberFormat")))
            End Get
        End Property

        ''' <summary>
        ''' No check is made for merged cells here; Excel raises an error when the range covers only
        ''' part of a merged area.
        ''' </summary>
        Public Function ClearContents() As Object
            For Each k In If(IsLarge, StoredKeys(), CellPositions().Select(Function(p) Key(p.R, p.C)).ToList())
                Dim cell = Sheet.GetCell(KeyRow(k), KeyCol(k))
                If cell Is Nothing Then Continue For
                cell.Value = Nothing : cell.Formula = Nothing
                Sheet.Tidy(KeyRow(k), KeyCol(k))
            Next
            Return True
        End Function

        Public Function ClearFormats() As Object
            For Each k In If(IsLarge, StoredKeys(), CellPositions().Select(Function(p) Key(p.R, p.C)).ToList())
                Dim cell = Sheet.GetCell(KeyRow(k), KeyCol(k))
                If cell Is Nothing Then Continue For
                cell.Style.Clear() : cell.CharFonts = Nothing
                Sheet.Tidy(KeyRow(k), KeyCol(k))
            Next
            Sheet.AreaStyles.RemoveAll(Function(s) AreaList.Any(Function(a) a.Intersects(s.Area)))
            UnMerge()
            Return True
        End Function

        Public Function Clear() As Object
            ClearContents()
            ClearFormats()
            For Each k In Sheet.CommentMap.Keys.Where(Function(kk) AreaList.Any(Function(a) a.Contains(KeyRow(kk), KeyCol(kk)))).ToList()
                Sheet.CommentMap(k).Delete()
            Next
            Return True
        End Function

        ' ---- formats ----

        Friend Function GetStyle(name As String) As Object Implements IStyleTarget.GetStyle
            ' The top-left cell's setting stands for the whole range in this stub; Excel returns
            ' Null when the cells of the range hold different values for the property.
            Return Sheet.CellStyle(First.R1, First.C1, name)
        End Function

        Friend Sub SetStyle(name As String, value As Object) Implements IStyleTarget.SetStyle
            If IsLarge Then
                For Each a In AreaList
                    Sheet.AreaStyles.Add((a, name, value))
                Next
                For Each k In StoredKeys()
                    Sheet.GetCell(KeyRow(k), KeyCol(k)).Style(name) = value
                Next
            Else
                For Each p In CellPositions()
                    Sheet.GetOrAddCell(p.R, p.C).Style(name) = value
                Next
            End If
        End Sub

        Public Property NumberFormat As Object
            Get
                Return GetStyle("NumberFormat")
            End Get
            Set(v As Object)
                SetStyle("NumberFormat", CStr(v))
            End Set
        End Property

        ''' <summary>
        ''' This reads and writes the same format string as NumberFormat, with no translation; Excel
        ''' gives and takes NumberFormatLocal in the codes of the user's language.
        ''' </summary>
        Public Property NumberFormatLocal As Object
            Get
                Return GetStyle("NumberFormat")
            End Get
            Set(v As Object)
                SetStyle("NumberFormat", CStr(v))
            End Set
        End Property

        Public Property HorizontalAlignment As Object
            Get
                Return GetStyle("HorizontalAlignment")
            End Get
            Set(v As Object)
                SetStyle("HorizontalAlignment", CInt(v))
            End Set
        End Property

        Public Property VerticalAlignment As Object
            Get
                Return GetStyle("VerticalAlignment")
            End Get
            Set(v As Object)
                SetStyle("VerticalAlignment", CInt(v))
            End Set
        End Property

        Public Property WrapText As Object
            Get
                Return GetStyle("WrapText")
            End Get
            Set(v As Object)
                SetStyle("WrapText", CBool(v))
            End Set
        End Property

        Public Property ShrinkToFit As Object
            Get
                Return GetStyle("ShrinkToFit")
            End Get
            Set(v As Object)
                SetStyle("ShrinkToFit", CBool(v))
            End Set
        End Property

        Public Property Locked As Object
            Get
                Return GetStyle("Locked")
            End Get
            Set(v As Object)
                SetStyle("Locked", CBool(v))
            End Set
        End Property

        Public ReadOnly Property AllowEdit As Boolean
            Get
                Return Not (Sheet.ProtectContents AndAlso CBool(GetStyle("Locked")))
            End Get
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        Public ReadOnly Property Interior As Interior
            Get
                Return New Interior(Me)
            End Get
        End Property

        Public ReadOnly Property Borders As Borders
            Get
                Return New Borders(Me)
            End Get
        End Property

        Public ReadOnly Property Characters(Optional Start As Object = Nothing, Optional Length As Object = Nothing) As Characters
            Get
                Dim s = If(IsMissing(Start), 1, CInt(Start))
                Dim len = If(IsMissing(Length), Integer.MaxValue, CInt(Length))
                Return New Characters(Sheet, First.R1, First.C1, s, len)
            End Get
        End Property

        Public ReadOnly Property FormatConditions As FormatConditions
            Get
                Return New FormatConditions(Me)
            End Get
        End Property

        ' ---- sizes and positions (points) ----

        Public Property ColumnWidth As Object
            Get
                Return Sheet.ColumnWidthOf(First.C1)
            End Get
            Set(v As Object)
                For Each a In AreaList
                    For c = a.C1 To a.C2
                        Sheet.ColWidths(c) = CDbl(v)
                    Next
                Next
            End Set
        End Property

        Public Property RowHeight As Object
            Get
                Return Sheet.RowHeightOf(First.R1)
            End Get
            Set(v As Object)
                For Each a In AreaList
                    ' Rows more than 1000 below the used area keep their old height in this stub,
                    ' so a whole-column range sets only part of its rows, whereas Excel sets every
                    ' row of the range.
                    For r = a.R1 To Math.Min(a.R2, Math.Max(a.R1, Sheet.UsedArea().R2 + 1000))
                        Sheet.RowHeights(r) = CDbl(v)
                    Next
                Next
            End Set
        End Property

        Public Property Hidden As Object
            Get
                If First.R1 = 1 AndAlso First.R2 = MaxRows Then Return Sheet.HiddenCols.Contains(First.C1)
                Return Sheet.HiddenRows.Contains(First.R1)
            End Get
            Set(v As Object)
                ' A range that is neither whole columns nor, by the test below, whole rows still
                ' hides its rows here. Excel accepts Hidden only on entire rows or columns and
                ' otherwise raises an error.
                For Each a In AreaList
                    If a.R1 = 1 AndAlso a.R2 = MaxRows Then
                        For c = a.C1 To a.C2
                            If CBool(v) Then Sheet.HiddenCols.Add(c) Else Sheet.HiddenCols.Remove(c)
                        Next
                    Else
                        For r = a.R1 To a.R2
                            If CBool(v) Then Sheet.HiddenRows.Add(r) Else Sheet.HiddenRows.Remove(r)
                        Next
                    End If
                Next
            End Set
        End Property

        Public ReadOnly Property Left As Object
            Get
                Return Sheet.ColumnLeft(First.C1)
            End Get
        End Property

        Public ReadOnly Property Top As Object
            Get
                Return Sheet.RowTop(First.R1)
            End Get
        End Property

        Public ReadOnly Property Width As Object
            Get
                Return Sheet.ColumnLeft(First.C2 + 1) - Sheet.ColumnLeft(First.C1)
            End Get
        End Property

        Public ReadOnly Property Height As Object
            Get
                Return Sheet.RowTop(First.R2 + 1) - Sheet.RowTop(First.R1)
            End Get
        End Property

        ''' <summary>Sets each column's width to its longest text (about one width unit a character).</summary>
        Public Function AutoFit() As Object
            ' A Rows range returns True without changing any heights here, where Excel fits each
            ' row's height to its contents. A plain cell range fits its columns here, but Excel
            ' raises an error when AutoFit is called on a range that is not rows or columns.
            If Mode = 1 Then Return True
            For Each a In AreaList
                For c = a.C1 To a.C2
                    Dim col = c
                    Dim longest = Sheet.Store.Where(Function(p) KeyCol(p.Key) = col AndAlso p.Value.HasContent AndAlso a.Contains(KeyRow(p.Key), col)) _
                        .Select(Function(p) LenB(p.Value.Value)).DefaultIfEmpty(0).Max()
                    If longest > 0 Then Sheet.ColWidths(c) = Math.Min(255, longest + 1)
                Next
            Next
            Return True
        End Function

        Private Shared Function LenB(v As Object) As Integer
            Dim s = GeneralText(v)
            Return s.Sum(Function(ch) If(AscW(ch) > 255, 2, 1))
        End Function

        ' ---- merging ----

        Public ReadOnly Property MergeArea As Range
            Get
                Dim m = Sheet.MergedAt(First.R1, First.C1)
                Return If(m.HasValue, New Range(Sheet, {m.Value}), CellAt(First.R1, First.C1))
            End Get
        End Property

        ''' <summary>True when the range lies within merged cells, False when it touches none, else Null.</summary>
        Public Property MergeCells As Object
            Get
                Dim touching = Sheet.Merged.Where(Function(m) AreaList.Any(Function(a) a.Intersects(m))).ToList()
                If touching.Count = 0 Then Return False
                If AreaList.All(Function(a) touching.Any(Function(m) m.Contains(a.R1, a.C1) AndAlso m.Contains(a.R2, a.C2))) Then Return True
                Return DBNull.Value
            End Get
            Set(v As Object)
                If CBool(v) Then Merge() Else UnMerge()
            End Set
        End Property

        ''' <summary>Merges each area, keeping the top-left cell's value only.</summary>
        Public Sub Merge(Optional Across As Object = Nothing)
            For Each a In AreaList
                Dim parts = If(Not IsMissing(Across) AndAlso CBool(Across), Enumerable.Range(a.R1, a.Rows).Select(Function(r) New Area(r, a.C1, r, a.C2)).ToList(), New List(Of Area) From {a})
                For Each p In parts
                    If p.Rows * p.Cols = 1 Then Continue For
                    Sheet.Merged.RemoveAll(Function(m) m.Intersects(p))
                    For r = p.R1 To p.R2
                        For c = p.C1 To p.C2
                            If r = p.R1 AndAlso c = p.C1 Then Continue For
                            Dim cell = Sheet.GetCell(r, c)
                            If cell IsNot Nothing Then cell.Value = Nothing : cell.Formula = Nothing : Sheet.Tidy(r, c)
                        Next
                    Next
                    Sheet.Merged.Add(p)
                Next
            Next
        End Sub

        Public Sub UnMerge()
            Sheet.Merged.RemoveAll(Function(m) AreaList.Any(Function(a) a.Intersects(m)))
        End Sub

        ' ---- moving cells ----

        Public Function Insert(Optional Shift As Object = Nothing, Optional CopyOrigin As Object = Nothing) As Object
            ' CopyOrigin is ignored in this stub; in Excel it picks whether the new cells take
            ' their formats from the cells above or left of them or from those below or right.
            Dim a = First
            Dim down As Boolean
            If a.C1 = 1 AndAlso a.C2 = MaxCols Then
                down = True
            ElseIf a.R1 = 1 AndAlso a.R2 = MaxRows Then
                down = False
            ElseIf Not IsMissing(Shift) Then
                down = CInt(Shift) = XlDirection.xlDown
            Else
                down = a.Cols >= a.Rows
            End If
            ' With cells copied (not cut), Insert inserts the copied cells: as many rows (or columns)
            ' as were copied, filled with them.
            Dim copied = Application.Clipboard
            If copied IsNot Nothing AndAlso Application.CutCopyMode = XlCutCopyMode.xlCopy Then
                Dim c = copied.First
                a = New Area(a.R1, a.C1, If(down AndAlso a.C2 = MaxCols, a.R1 + c.Rows - 1, a.R2), If(Not down AndAlso a.R2 = MaxRows, a.C1 + c.Cols - 1, a.C2))
                Sheet.ShiftCells(a, down, True)
                copied.CopyTo(New Range(Sheet, {a}), XlPasteType.xlPasteAll, False, False)
                Return True
            End If
            Sheet.ShiftCells(a, down, True)
            Return True
        End Function

        Public Function Delete(Optional Shift As Object = Nothing) As Object
            ' Each area of a union goes once (a union of the same row twice deletes one row), the lowest
            ' and rightmost first, so the others keep their place.
            Dim distinctAreas = AreaList.GroupBy(Function(x) (x.R1, x.C1, x.R2, x.C2)).Select(Function(g) g.First())
            For Each a In distinctAreas.OrderByDescending(Function(x) x.R1).ThenByDescending(Function(x) x.C1).ToList()
                Dim up As Boolean
                If a.C1 = 1 AndAlso a.C2 = MaxCols Then
                    up = True
                ElseIf a.R1 = 1 AndAlso a.R2 = MaxRows Then
                    up = False
                ElseIf Not IsMissing(Shift) Then
                    up = CInt(Shift) = XlDirection.xlUp
                Else
                    up = a.Cols >= a.Rows
                End If
                Sheet.ShiftCells(a, up, False)
            Next
            Return True
        End Function

        ''' <summary>Copies to Destination, or to the clipboard for a later PasteSpecial or Paste.</summary>
        Public Function Copy(Optional Destination As Object = Nothing) As Object
            If IsMissing(Destination) Then
                Application.Clipboard = Me
                Application.ClipboardCut = False
                Application.CutCopyMode = XlCutCopyMode.xlCopy
            Else
                CopyTo(CType(Destination, Range), XlPasteType.xlPasteAll, False, False)
            End If
            Return True
        End Function

        Public Function Cut(Optional Destination As Object = Nothing) As Object
            If IsMissing(Destination) Then
                Application.Clipboard = Me
                Application.ClipboardCut = True
                Application.CutCopyMode = XlCutCopyMode.xlCut
            Else
                CopyTo(CType(Destination, Range), XlPasteType.xlPasteAll, False, False)
                ClearMoved(CType(Destination, Range))
            End If
            Return True
        End Function

        ''' <summary>After a move, clears the source cells that the destination does not cover.</summary>
        Friend Sub ClearMoved(dest As Range)
            Dim a = First
            Dim target As New Area(dest.First.R1, dest.First.C1, dest.First.R1 + a.Rows - 1, dest.First.C1 + a.Cols - 1)
            For r = a.R1 To a.R2
                For c = a.C1 To a.C2
                    If dest.Sheet Is Sheet AndAlso target.Contains(r, c) Then Continue For
                    Sheet.Store.Remove(Key(r, c))
                    If Sheet.CommentMap.ContainsKey(Key(r, c)) Then Sheet.CommentMap(Key(r, c)).Delete()
                Next
            Next
            Sheet.Merged.RemoveAll(Function(m) a.Contains(m.R1, m.C1) AndAlso Not (dest.Sheet Is Sheet AndAlso target.Contains(m.R1, m.C1)))
        End Sub

        Public Function PasteSpecial(Optional Paste As XlPasteType = XlPasteType.xlPasteAll,
                                     Optional Operation As XlPasteSpecialOperation = XlPasteSpecialOperation.xlPasteSpecialOperationNone,
                                     Optional SkipBlanks As Object = Nothing, Optional Transpose As Object = Nothing) As Object
            ' Operation is ignored in this stub, so every paste overwrites; Excel combines the
            ' pasted values with the existing ones when Operation asks to add, subtract, multiply
            ' or divide.
            Dim source = Application.Clipboard
            If source Is Nothing Then Throw New COMException("PasteSpecial method of Range class failed")
            source.CopyTo(Me, Paste, Not IsMissing(SkipBlanks) AndAlso CBool(SkipBlanks), Not IsMissing(Transpose) AndAlso CBool(Transpose))
            Return True
        End Function

        ''' <summary>Copies the first area's cells (the parts Paste names) to dest, repeated to fill dest when
        ''' dest is a multiple of the source's size.</summary>
        Friend Sub CopyTo(dest As Range, paste As XlPasteType, skipBlanks As Boolean, transpose As Boolean)
            Dim a = First
            If CLng(a.Rows) * a.Cols > 1000000 AndAlso Not transpose Then
                ' A copy of whole rows, columns or the sheet visits only the block where the source or the
                ' destination holds cells: everything outside it is empty on both sides.
                Dim d0 = dest.First
                Dim spots = Sheet.Store.Keys.Select(Function(k) (R:=KeyRow(k), C:=KeyCol(k))).
                    Concat(dest.Sheet.Store.Keys.Select(Function(k) (R:=KeyRow(k) - d0.R1 + a.R1, C:=KeyCol(k) - d0.C1 + a.C1))).
                    Where(Function(p) a.Contains(p.R, p.C)).ToList()
                If spots.Count = 0 Then Exit Sub
                Dim used As New Area(spots.Min(Function(p) p.R), spots.Min(Function(p) p.C), spots.Max(Function(p) p.R), spots.Max(Function(p) p.C))
                Dim target As New Range(dest.Sheet, d0.R1 + used.R1 - a.R1, d0.C1 + used.C1 - a.C1, d0.R1 + used.R2 - a.R1, d0.C1 + used.C2 - a.C1)
                Call New Range(Sheet, {used}).CopyTo(target, paste, skipBlanks, transpose)
                Exit Sub
            End If
            Dim snapshot As New Dictionary(Of Long, CellData)
            Dim comments As New Dictionary(Of Long, String)
            For r = a.R1 To a.R2
                For c = a.C1 To a.C2
                    Dim cell = Sheet.GetCell(r, c)
                    If cell IsNot Nothing Then snapshot(Key(r - a.R1, c - a.C1 + 1)) = cell.Clone()
                    Dim k = Key(r, c)
                    If Sheet.CommentMap.ContainsKey(k) Then comments(Key(r - a.R1, c - a.C1 + 1)) = Sheet.CommentMap(k).Text()
                Next
            Next
            Dim merges = Sheet.Merged.Where(Function(m) a.Contains(m.R1, m.C1) AndAlso a.Contains(m.R2, m.C2)).ToList()
            Dim rows = If(transpose, a.Cols, a.Rows), cols = If(transpose, a.Rows, a.Cols)
            Dim d = dest.First
            Dim tileR = If(d.Rows Mod rows = 0 AndAlso d.Rows > rows, d.Rows \ rows, 1)
            Dim tileC = If(d.Cols Mod cols = 0 AndAlso d.Cols > cols, d.Cols \ cols, 1)
            For tr = 0 To tileR - 1
                For tc = 0 To tileC - 1
                    For i = 0 To a.Rows - 1
                        For j = 0 To a.Cols - 1
                            Dim r = d.R1 + tr * rows + If(transpose, j, i)
                            Dim c = d.C1 + tc * cols + If(transpose, i, j)
                            Dim src As CellData = Nothing
                            snapshot.TryGetValue(Key(i, j + 1), src)
                            If skipBlanks AndAlso (src Is Nothing OrElse Not src.HasContent) Then Continue For
                            dest.Sheet.PasteCell(r, c, src, paste)
                            Dim note As String = Nothing
                            If (paste = XlPasteType.xlPasteAll OrElse paste = XlPasteType.xlPasteComments) AndAlso comments.TryGetValue(Key(i, j + 1), note) Then
                                dest.Sheet.SetComment(r, c, note)
                            End If
                        Next
                    Next
                    If (paste = XlPasteType.xlPasteAll OrElse paste = XlPasteType.xlPasteFormats) AndAlso Not transpose Then
                        For Each m In merges
                            Dim dr = d.R1 + tr * rows - a.R1, dc = d.C1 + tc * cols - a.C1
                            Dim moved As New Area(m.R1 + dr, m.C1 + dc, m.R2 + dr, m.C2 + dc)
                            dest.Sheet.Merged.RemoveAll(Function(x) x.Intersects(moved))
                            dest.Sheet.Merged.Add(moved)
                        Next
                    End If
                Next
            Next
        End Sub

        ''' <summary>Fills Destination (which starts with this range) by repeating this range's cells.</summary>
        Public Function AutoFill(Destination As Range, Optional Type As Object = Nothing) As Object
            ' Type is ignored here and the source cells are only repeated; Excel's default fill
            ' extends series, so 1 and 2 filled down give 3 and 4 rather than 1 and 2 again.
            Dim a = First, d = Destination.First
            For r = d.R1 To d.R2
                For c = d.C1 To d.C2
                    If a.Contains(r, c) Then Continue For
                    Dim sr = a.R1 + (r - a.R1) Mod a.Rows, sc = a.C1 + (c - a.C1) Mod a.Cols
                    Sheet.PasteCell(r, c, Sheet.GetCell(sr, sc), XlPasteType.xlPasteAll)
                Next
            Next
            Return True
        End Function

        ' ---- selection ----

        Public Function [Select]() As Object
            Sheet.SelectRange(Me, Me.CellAt(First.R1, First.C1))
            Return True
        End Function

        Public Function Activate() As Object
            Dim sel = Sheet.Selection
            If sel IsNot Nothing AndAlso sel.AreaList.Any(Function(a) a.Contains(First.R1, First.C1)) AndAlso Count = 1 Then
                Sheet.SelectRange(sel, CellAt(First.R1, First.C1))
            Else
                Sheet.SelectRange(Me, CellAt(First.R1, First.C1))
            End If
            Return True
        End Function

        ' ---- comments and hyperlinks ----

        Public ReadOnly Property Comment As Comment
            Get
                Dim c As Comment = Nothing
                Sheet.CommentMap.TryGetValue(Key(First.R1, First.C1), c)
                Return c
            End Get
        End Property

        Public Function AddComment(Optional Text As Object = Nothing) As Comment
            If Comment IsNot Nothing Then Throw New COMException("AddComment method of Range class failed")
            Return Sheet.SetComment(First.R1, First.C1, If(IsMissing(Text), "", CStr(Text)))
        End Function

        Public ReadOnly Property Hyperlinks As Hyperlinks
            Get
                Return New Hyperlinks(Sheet, Me)
            End Get
        End Property

        ' ---- searching ----

        ''' <summary>The cells of the range that hold something, in search order.</summary>
        Friend Function FilledCells(byColumns As Boolean) As List(Of (R As Integer, C As Integer))
            Dim keys = If(IsLarge, StoredKeys(), CellPositions().Select(Function(p) Key(p.R, p.C)).Where(Function(k) Sheet.Store.ContainsKey(k)).ToList())
            Dim list = keys.Select(Function(k) (R:=KeyRow(k), C:=KeyCol(k))).ToList()
            If byColumns Then Return list.OrderBy(Function(p) p.C).ThenBy(Function(p) p.R).ToList()
            Return list.OrderBy(Function(p) p.R).ThenBy(Function(p) p.C).ToList()
        End Function

        Public Function Find(What As Object, Optional After As Object = Nothing, Optional LookIn As Object = Nothing, Optional LookAt As Object = Nothing,
                             Optional SearchOrder As Object = Nothing, Optional SearchDirection As XlSearchDirection = XlSearchDirection.xlNext,
                             Optional MatchCase As Object = Nothing, Optional MatchByte As Object = Nothing, Optional SearchFormat As Object = Nothing) As Range
            Dim s = Application.LastFind
            s.What = If(IsMissing(What), "", GeneralText(What))
            If Not IsMissing(LookIn) Then s.LookIn = CInt(LookIn)
            If Not IsMissing(LookAt) Then s.LookAt = CInt(LookAt)
            If Not IsMissing(SearchOrder) Then s.ByColumns = CInt(SearchOrder) = 2
            If Not IsMissing(MatchCase) Then s.MatchCase = CBool(MatchCase)
            s.SearchFormat = Not IsMissing(SearchFormat) AndAlso CBool(SearchFormat)
            s.Backward = SearchDirection = XlSearchDirection.xlPrevious
            Return Search(If(IsMissing(After), Nothing, CType(After, Range)), s.Backward)
        End Function

        Public Function FindNext(Optional After As Object = Nothing) As Range
            Return Search(If(IsMissing(After), Nothing, CType(After, Range)), False)
        End Function

        Public Function FindPrevious(Optional After As Object = Nothing) As Range
            Return Search(If(IsMissing(After), Nothing, CType(After, Range)), True)
        End Function

        Private Function Search(after As Range, backward As Boolean) As Range
            Dim s = Application.LastFind
            Dim candidates As List(Of (R As Integer, C As Integer))
            If s.What = "" Then
                candidates = CellPositions().ToList()
                If IsLarge Then candidates = FilledCells(s.ByColumns)
                If s.ByColumns Then candidates = candidates.OrderBy(Function(p) p.C).ThenBy(Function(p) p.R).ToList()
            Else
                candidates = FilledCells(s.ByColumns)
            End If
            If backward Then candidates.Reverse()
            Dim matches = candidates.Where(Function(p) s.Matches(Sheet, p.R, p.C)).ToList()
            If matches.Count = 0 Then Return Nothing
            ' The search starts after the After cell (by default the range's first cell) and wraps around.
            Dim startR = If(after Is Nothing, First.R1, after.Row), startC = If(after Is Nothing, First.C1, after.Column)
            Dim isAfter = Function(p As (R As Integer, C As Integer)) As Boolean
                              Dim cmp = If(s.ByColumns, If(p.C <> startC, p.C.CompareTo(startC), p.R.CompareTo(startR)),
                                                        If(p.R <> startR, p.R.CompareTo(startR), p.C.CompareTo(startC)))
                              Return If(backward, cmp < 0, cmp > 0)
                          End Function
            Dim hit = matches.Where(isAfter).DefaultIfEmpty(matches(0)).First()
            Return CellAt(hit.R, hit.C)
        End Function

        Public Function Replace(What As Object, Replacement As Object, Optional LookAt As Object = Nothing, Optional SearchOrder As Object = Nothing,
                                Optional MatchCase As Object = Nothing, Optional MatchByte As Object = Nothing,
                                Optional SearchFormat As Object = Nothing, Optional ReplaceFormat As Object = Nothing) As Boolean
            ' SearchOrder, MatchByte, SearchFormat and ReplaceFormat are ignored in this stub;
            ' Excel applies Application.ReplaceFormat to the changed cells when ReplaceFormat is
            ' True.
            Dim find = GeneralText(What), repl = If(IsMissing(Replacement), "", GeneralText(Replacement))
            Dim whole = Not IsMissing(LookAt) AndAlso CInt(LookAt) = XlLookAt.xlWhole
            Dim cmp = If(Not IsMissing(MatchCase) AndAlso CBool(MatchCase), StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            For Each p In FilledCells(False)
                Dim cell = Sheet.GetCell(p.R, p.C)
                Dim text = If(cell.Formula, GeneralText(cell.Value))
                Dim result As String
                If whole Then
                    If Not String.Equals(text, find, cmp) Then Continue For
                    result = repl
                Else
                    If find = "" OrElse text.IndexOf(find, cmp) < 0 Then Continue For
                    result = Strings.Replace(text, find, repl, 1, -1, If(cmp = StringComparison.Ordinal, CompareMethod.Binary, CompareMethod.Text))
                End If
                Sheet.SetCellInput(p.R, p.C, result)
            Next
            Return True
        End Function

        Public Function SpecialCells(Type As XlCellType, Optional Value As Object = Nothing) As Range
            Dim found As New List(Of Area)
            ' The range's own cells are searched even when it is a single cell; Excel searches the
            ' sheet's used range in that case.
            Select Case Type
                Case XlCellType.xlCellTypeVisible
                    For Each a In AreaList
                        Dim rows = Enumerable.Range(a.R1, a.Rows).Where(Function(r) Not Sheet.HiddenRows.Contains(r)).ToList()
                        Dim cols = Enumerable.Range(a.C1, a.Cols).Where(Function(c) Not Sheet.HiddenCols.Contains(c)).ToList()
                        If a.R2 - a.R1 > 100000 Then rows = {a.R1}.ToList() : found.AddRange(Runs(cols).Select(Function(cr) New Area(a.R1, cr.Item1, a.R2, cr.Item2))) : Continue For
                        For Each rr In Runs(rows)
                            For Each cr In Runs(cols)
                                found.Add(New Area(rr.Item1, cr.Item1, rr.Item2, cr.Item2))
                            Next
                        Next
                    Next
                Case XlCellType.xlCellTypeBlanks
                    Dim used = Sheet.UsedArea()
                    For Each a In AreaList
                        If Not a.Intersects(used) Then Continue For
                        Dim b = a.Intersect(used)
                        For r = b.R1 To b.R2
                            For c = b.C1 To b.C2
                                If Not Sheet.HasContent(r, c) Then found.Add(New Area(r, c, r, c))
                            Next
                        Next
                    Next
                ' Every type not named above, such as comments or the last cell, is handled here
                ' as constants, and Value is ignored. Excel returns other cells for those types
                ' and uses Value to keep only numbers, text, logical values or errors.
                Case Else
                    Dim wantFormulas = Type = XlCellType.xlCellTypeFormulas
                    For Each p In FilledCells(False)
                        Dim cell = Sheet.GetCell(p.R, p.C)
                        If Not cell.HasContent OrElse (cell.Formula IsNot Nothing) <> wantFormulas Then Continue For
                        If found.Count > 0 AndAlso found.Last().R1 = p.R AndAlso found.Last().C2 = p.C - 1 Then
                            Dim last = found.Last() : found(found.Count - 1) = New Area(last.R1, last.C1, p.R, p.C)
                        Else
                            found.Add(New Area(p.R, p.C, p.R, p.C))
                        End If
                    Next
            End Select
            If found.Count = 0 Then Throw New COMException("No cells were found.")
            Return New Range(Sheet, found)
        End Function

        Private Shared Iterator Function Runs(values As List(Of Integer)) As IEnumerable(Of Tuple(Of Integer, Integer))
            Dim i = 0
            While i < values.Count
                Dim j = i
                While j + 1 < values.Count AndAlso values(j + 1) = values(j) + 1
                    j += 1
                End While
                Yield Tuple.Create(values(i), values(j))
                i = j + 1
            End While
        End Function

        ''' <summary>Filters the range's rows (below its header row) on column Field, hiding the rows that
        ''' don't match; with no Field, turns the sheet's filter on or off.</summary>
        Public Function AutoFilter(Optional Field As Object = Nothing, Optional Criteria1 As Object = Nothing, Optional [Operator] As Object = Nothing,
                                   Optional Criteria2 As Object = Nothing, Optional VisibleDropDown As Object = Nothing) As Object
            If IsMissing(Field) Then
                Sheet.AutoFilterMode = Not Sheet.AutoFilterMode
                If Not Sheet.AutoFilterMode Then Sheet.ShowAllData()
                Return True
            End If
            ' Criteria2 and VisibleDropDown are ignored here, so no second condition is combined
            ' by And or Or as in Excel.
            Sheet.AutoFilterMode = True
            Dim a = First
            Dim used = Sheet.UsedArea()
            Dim c = a.C1 + CInt(Field) - 1
            For r = a.R1 + 1 To Math.Min(a.R2, used.R2)
                Dim keep As Boolean
                If Not IsMissing([Operator]) AndAlso CInt([Operator]) = XlAutoFilterOperator.xlFilterCellColor Then
                    keep = Object.Equals(Sheet.CellStyle(r, c, "Interior.Color"), Normalize(Criteria1, False))
                Else
                    Dim crit = If(IsMissing(Criteria1), "", CStr(Criteria1))
                    If crit.StartsWith("=") Then crit = crit.Substring(1)
                    Dim text = GeneralText(Sheet.CellValue(r, c))
                    ' VB's Like also treats # and square brackets as pattern characters; Excel's
                    ' filter wildcards are only * and ?, so a criterion holding # or [ can match
                    ' different cells here.
                    keep = crit = "" OrElse text Like crit OrElse String.Equals(text, crit, StringComparison.OrdinalIgnoreCase)
                End If
                If keep Then Sheet.HiddenRows.Remove(r) Else Sheet.HiddenRows.Add(r) : Sheet.FilterRows.Add(r)
            Next
            Return True
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Select Case Mode
                Case 1 : Return AreaList.SelectMany(Function(a) Enumerable.Range(a.R1, a.Rows).Select(Function(r) New Range(Sheet, r, a.C1, r, a.C2))).GetEnumerator()
                Case 2 : Return AreaList.SelectMany(Function(a) Enumerable.Range(a.C1, a.Cols).Select(Function(c) New Range(Sheet, a.R1, c, a.R2, c))).GetEnumerator()
            End Select
            Return CellPositions().Select(Function(p) CellAt(p.R, p.C)).GetEnumerator()
        End Function

        ' ---- the value of the top-left cell, where the code converts a range itself (CStr(ws.Cells(1, 1))), as COM's default value would ----

        Private Function Scalar() As Object
            Return Sheet.CellValue(First.R1, First.C1)
        End Function

        Public Shared Operator =(a As Range, b As Object) As Object
            Return Operators.CompareObjectEqual(If(a Is Nothing, Nothing, a.Scalar()), If(TypeOf b Is Range, CType(b, Range).Scalar(), b), False)
        End Operator

        Public Shared Operator <>(a As Range, b As Object) As Object
            Return Not CBool(a = b)
        End Operator

        Public Shared Operator =(a As Object, b As Range) As Object
            Return b = a
        End Operator

        Public Shared Operator <>(a As Object, b As Range) As Object
            Return Not CBool(b = a)
        End Operator

        Public Shared Operator &(a As Range, b As Object) As Object
            Return a.ToStringValue(Nothing) & If(TypeOf b Is Range, CType(b, Range).ToStringValue(Nothing), CStr(b))
        End Operator

        Public Shared Operator &(a As Object, b As Range) As Object
            Return If(TypeOf a Is Range, CType(a, Range).ToStringValue(Nothing), CStr(a)) & b.ToStringValue(Nothing)
        End Operator

        Private Function [To](Of T)(provider As IFormatProvider) As T
            Dim v = Scalar()
            If v Is Nothing Then Return CType(Convert.ChangeType(0, GetType(T), provider), T)
            Return CType(Convert.ChangeType(v, GetType(T), provider), T)
        End Function

        Private Function GetTypeCode() As TypeCode Implements IConvertible.GetTypeCode
            Dim v = Scalar()
            Return If(v Is Nothing, TypeCode.String, Type.GetTypeCode(v.GetType()))
        End Function

        Private Function ToStringValue(provider As IFormatProvider) As String Implements IConvertible.ToString
            Dim v = Scalar()
            Return If(v Is Nothing, "", Convert.ToString(v, provider))
        End Function

        Private Function ToBooleanValue(provider As IFormatProvider) As Boolean Implements IConvertible.ToBoolean
            Return [To](Of Boolean)(provider)
        End Function

        Private Function ToCharValue(provider As IFormatProvider) As Char Implements IConvertible.ToChar
            Return ToStringValue(provider).FirstOrDefault()
        End Function

        Private Function ToSByteValue(provider As IFormatProvider) As SByte Implements IConvertible.ToSByte
            Return [To](Of SByte)(provider)
        End Function

        Private Function ToByteValue(provider As IFormatProvider) As Byte Implements IConvertible.ToByte
            Return [To](Of Byte)(provider)
        End Function

        Private Function ToInt16Value(provider As IFormatProvider) As Short Implements IConvertible.ToInt16
            Return [To](Of Short)(provider)
        End Function

        Private Function ToUInt16Value(provider As IFormatProvider) As UShort Implements IConvertible.ToUInt16
            Return [To](Of UShort)(provider)
        End Function

        Private Function ToInt32Value(provider As IFormatProvider) As Integer Implements IConvertible.ToInt32
            Return [To](Of Integer)(provider)
        End Function

        Private Function ToUInt32Value(provider As IFormatProvider) As UInteger Implements IConvertible.ToUInt32
            Return [To](Of UInteger)(provider)
        End Function

        Private Function ToInt64Value(provider As IFormatProvider) As Long Implements IConvertible.ToInt64
            Return [To](Of Long)(provider)
        End Function

        Private Function ToUInt64Value(provider As IFormatProvider) As ULong Implements IConvertible.ToUInt64
            Return [To](Of ULong)(provider)
        End Function

        Private Function ToSingleValue(provider As IFormatProvider) As Single Implements IConvertible.ToSingle
            Return [To](Of Single)(provider)
        End Function

        Private Function ToDoubleValue(provider As IFormatProvider) As Double Implements IConvertible.ToDouble
            Return [To](Of Double)(provider)
        End Function

        Private Function ToDecimalValue(provider As IFormatProvider) As Decimal Implements IConvertible.ToDecimal
            Return [To](Of Decimal)(provider)
        End Function

        Private Function ToDateTimeValue(provider As IFormatProvider) As Date Implements IConvertible.ToDateTime
            Dim v = Scalar()
            If TypeOf v Is Double Then Return Date.FromOADate(CDbl(v))
            Return [To](Of Date)(provider)
        End Function

        Private Function ToTypeValue(conversionType As Type, provider As IFormatProvider) As Object Implements IConvertible.ToType
            If conversionType.IsInstanceOfType(Me) Then Return Me
            Return Convert.ChangeType(If(Scalar(), ""), conversionType, provider)
        End Function

        Public Overrides Function Equals(obj As Object) As Boolean
            Dim o = TryCast(obj, Range)
            Return o IsNot Nothing AndAlso o.Sheet Is Sheet AndAlso o.AreaList.SequenceEqual(AreaList)
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return First.R1 * 31 + First.C1
        End Function
    End Class

    Partial Public Class Areas
        Implements IEnumerable

        Private ReadOnly items As List(Of Range)

        Friend Sub New(items As IEnumerable(Of Range))
            Me.items = items.ToList()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Integer) As Range
            Get
                Return items(Index - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

End Namespace
