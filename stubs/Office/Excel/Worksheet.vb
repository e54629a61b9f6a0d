' Stand-in for Excel's interop library, written for this project (the host program can't be had):
' a worksheet keeps its cells in memory, in dictionaries keyed by (row, column).
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel

    Public Interface _Worksheet
        Sub Activate()
        ReadOnly Property Columns As Range
        ReadOnly Property Rows As Range
        ReadOnly Property ProtectContents As Boolean
        ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
    End Interface

    Partial Public Class Worksheet
        Implements _Worksheet

        Friend Book As Workbook
        Friend ReadOnly Store As New Dictionary(Of Long, CellData)
        Friend ReadOnly CommentMap As New Dictionary(Of Long, Comment)
        Friend ReadOnly HyperlinkList As New List(Of Hyperlink)
        Friend ReadOnly Merged As New List(Of Area)
        Friend ReadOnly AreaStyles As New List(Of (Area As Area, Name As String, Value As Object))
        Friend ReadOnly RowHeights As New Dictionary(Of Integer, Double)
        Friend ReadOnly ColWidths As New Dictionary(Of Integer, Double)
        Friend ReadOnly HiddenRows As New HashSet(Of Integer)
        Friend ReadOnly HiddenCols As New HashSet(Of Integer)
        Friend ReadOnly FilterRows As New HashSet(Of Integer)
        Friend ReadOnly ShapeList As New List(Of Shape)
        Friend ReadOnly ConditionList As New List(Of FormatCondition)
        Friend ReadOnly PageBreakList As New List(Of HPageBreak)
        Friend ReadOnly LabelList As New List(Of Label)
        Friend ReadOnly OleList As New List(Of OLEObject)
        Friend Selection As Range
        Friend ActiveCell As Range
        Private protectedContents As Boolean

        Friend Sub New(book As Workbook, name As String)
            Me.Book = book
            Me.Name = name
        End Sub

        Public Property Name As String
        Public Property Visible As XlSheetVisibility = XlSheetVisibility.xlSheetVisible
        ''' <summary>
        ''' Setting True is accepted here and only flips the flag, and setting False leaves
        ''' FilterRows and HiddenRows as they are. Excel lets code set AutoFilterMode only to False,
        ''' and doing so removes the AutoFilter.
        ''' </summary>
        Public Property AutoFilterMode As Boolean
        Public ReadOnly Property PageSetup As New PageSetup
        Public ReadOnly Property Protection As New Protection
        Public ReadOnly Property Sort As New Sort(Me)

        Public ReadOnly Property FilterMode As Boolean
            Get
                Return FilterRows.Count > 0
            End Get
        End Property

        Public ReadOnly Property Parent As Object
            Get
                Return Book
            End Get
        End Property

        Public ReadOnly Property Application As Application
            Get
                Return Book.Application
            End Get
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return Book.SheetList.IndexOf(Me) + 1
            End Get
        End Property

        Public ReadOnly Property ProtectContents As Boolean Implements _Worksheet.ProtectContents
            Get
                Return protectedContents
            End Get
        End Property

        Public Sub Protect(Optional Password As Object = Nothing, Optional DrawingObjects As Object = Nothing, Optional Contents As Object = Nothing,
                           Optional Scenarios As Object = Nothing, Optional UserInterfaceOnly As Object = Nothing)
            ' Only Contents is kept here. Password, DrawingObjects, Scenarios and
            ' UserInterfaceOnly are ignored, while Excel stores the password and the other
            ' settings. An omitted Contents protects the cells, as in Excel.
            protectedContents = IsMissing(Contents) OrElse CBool(Contents)
        End Sub

        Public Sub Unprotect(Optional Password As Object = Nothing)
            ' Any password, or none, lifts the protection here. Excel fails on a wrong or missing
            ' password when the sheet was protected with one.
            protectedContents = False
        End Sub

        ' ---- ranges ----

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, MaxRows, MaxCols)
            End Get
        End Property

        Public ReadOnly Property Rows As Range Implements _Worksheet.Rows
            Get
                Return New Range(Me, {New Area(1, 1, MaxRows, MaxCols)}, 1)
            End Get
        End Property

        Public ReadOnly Property Columns As Range Implements _Worksheet.Columns
            Get
                Return New Range(Me, {New Area(1, 1, MaxRows, MaxCols)}, 2)
            End Get
        End Property

        ''' <summary>A range by address ("A1", "A1:C5", "A:A", "1:3", "A1,B2:C3") or between two cells.</summary>
        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range Implements _Worksheet.Range
            Get
                Dim first = ToRange(Cell1)
                If IsMissing(Cell2) Then Return first
                Dim second = ToRange(Cell2)
                Dim all = first.AreaList.Concat(second.AreaList).ToList()
                Return New Range(Me, {New Area(all.Min(Function(a) a.R1), all.Min(Function(a) a.C1), all.Max(Function(a) a.R2), all.Max(Function(a) a.C2))})
            End Get
        End Property

        Private Function ToRange(cell As Object) As Range
            If TypeOf cell Is Range Then Return CType(cell, Range)
            Dim text = CStr(cell)
            If text.Contains("!") Then
                Dim sheetName = text.Substring(0, text.LastIndexOf("!"c)).Trim("'"c)
                If sheetName.Contains("]") Then sheetName = sheetName.Substring(sheetName.IndexOf("]"c) + 1)
                Return CType(Book.Worksheets(sheetName), Worksheet).Range(text.Substring(text.LastIndexOf("!"c) + 1))
            End If
            Return New Range(Me, text.Split(","c).Select(Function(p) ParseArea(p)))
        End Function

        ''' <summary>The bounding box of the cells that hold a value, formula or format (A1 when none); of
        ''' those that hold a value or formula when contentOnly.</summary>
        Friend Function UsedArea(Optional contentOnly As Boolean = False) As Area
            Dim r1 = Integer.MaxValue, c1 = Integer.MaxValue, r2 = 0, c2 = 0
            For Each pair In Store
                If contentOnly AndAlso Not pair.Value.HasContent Then Continue For
                Dim r = KeyRow(pair.Key), c = KeyCol(pair.Key)
                If r < r1 Then r1 = r
                If r > r2 Then r2 = r
                If c < c1 Then c1 = c
                If c > c2 Then c2 = c
            Next
            If r2 = 0 Then Return New Area(1, 1, 1, 1)
            Return New Area(r1, c1, r2, c2)
        End Function

        Public ReadOnly Property UsedRange As Range
            Get
                Return New Range(Me, {UsedArea()})
            End Get
        End Property

        ''' <summary>The stand-in's own (Excel has none): the cells that hold a value or formula, from the
        ''' first to the last (A1 when none). The host's grid shows as far as this.</summary>
        Public ReadOnly Property ContentRange As Range
            Get
                Return New Range(Me, {UsedArea(True)})
            End Get
        End Property

        ' ---- cell store ----

        Friend Function GetCell(r As Integer, c As Integer) As CellData
            Dim cell As CellData = Nothing
            Store.TryGetValue(Key(r, c), cell)
            Return cell
        End Function

        Friend Function GetOrAddCell(r As Integer, c As Integer) As CellData
            Changed()
            Dim k = Key(r, c)
            Dim cell As CellData = Nothing
            If Not Store.TryGetValue(k, cell) Then
                cell = New CellData
                Store(k) = cell
            End If
            Return cell
        End Function

        Friend Sub Tidy(r As Integer, c As Integer)
            Changed()
            Dim cell = GetCell(r, c)
            If cell IsNot Nothing AndAlso cell.IsBlank Then Store.Remove(Key(r, c))
        End Sub

        ''' <summary>Tells the application that cells of this sheet were written (its CellsChanged).</summary>
        Friend Sub Changed()
            Book.Application.OnCellsChanged(Me)
        End Sub

        Friend Function HasContent(r As Integer, c As Integer) As Boolean
            Dim cell = GetCell(r, c)
            Return cell IsNot Nothing AndAlso cell.HasContent
        End Function

        Friend Function CellValue(r As Integer, c As Integer) As Object
            Dim cell = GetCell(r, c)
            Return If(cell Is Nothing, Nothing, cell.Value)
        End Function

        ''' <summary>Stores what is typed into a cell: text starting with "=" is a formula (kept, not
        ''' evaluated), anything else a value.</summary>
        Friend Sub SetCellInput(r As Integer, c As Integer, input As Object)
            If TypeOf input Is Range Then input = CType(input, Range).Value
            Dim text = TryCast(input, String)
            Dim asText = CStr(CellStyle(r, c, "NumberFormat")) = "@"
            If text IsNot Nothing AndAlso text.Length > 1 AndAlso text.StartsWith("=") AndAlso Not asText Then
                Dim cell = GetOrAddCell(r, c)
                cell.Formula = text
                cell.Value = Nothing
            Else
                Dim v = Normalize(input, asText)
                Dim cell = If(v Is Nothing, GetCell(r, c), GetOrAddCell(r, c))
                If cell Is Nothing Then Return
                cell.Value = v
                cell.Formula = Nothing
                Tidy(r, c)
            End If
        End Sub

        Private Shared ReadOnly StyleDefaults As New Dictionary(Of String, Object) From {
            {"NumberFormat", "General"}, {"HorizontalAlignment", 1}, {"VerticalAlignment", -4107}, {"WrapText", False},
            {"ShrinkToFit", False}, {"Locked", True}, {"Font.Name", "Calibri"}, {"Font.Size", 11.0}, {"Font.Bold", False},
            {"Font.Italic", False}, {"Font.Underline", -4142}, {"Font.Color", 0.0}, {"Font.ColorIndex", -4105},
            {"Interior.Color", 16777215.0}, {"Interior.ColorIndex", -4142}, {"Interior.Pattern", -4142}}

        Friend Function CellStyle(r As Integer, c As Integer, name As String) As Object
            Dim cell = GetCell(r, c)
            Dim v As Object = Nothing
            If cell IsNot Nothing AndAlso cell.Style.TryGetValue(name, v) Then Return v
            For i = AreaStyles.Count - 1 To 0 Step -1
                If AreaStyles(i).Name = name AndAlso AreaStyles(i).Area.Contains(r, c) Then Return AreaStyles(i).Value
            Next
            If StyleDefaults.TryGetValue(name, v) Then Return v
            If name.EndsWith(".LineStyle") Then Return -4142
            If name.EndsWith(".Weight") Then Return 2
            If name.EndsWith(".Color") Then Return 0.0
            Return Nothing
        End Function

        ''' <summary>Puts the parts of src that paste names into cell (r, c).</summary>
        Friend Sub PasteCell(r As Integer, c As Integer, src As CellData, paste As XlPasteType)
            Dim cell = GetOrAddCell(r, c)
            Dim withValue = paste <> XlPasteType.xlPasteFormats AndAlso paste <> XlPasteType.xlPasteComments AndAlso paste <> XlPasteType.xlPasteValidation
            If withValue Then
                cell.Value = If(src Is Nothing, Nothing, src.Value)
                cell.Formula = If(src Is Nothing OrElse paste = XlPasteType.xlPasteValues OrElse paste = XlPasteType.xlPasteValuesAndNumberFormats, Nothing, src.Formula)
            End If
            If paste = XlPasteType.xlPasteAll OrElse paste = XlPasteType.xlPasteFormats Then
                cell.Style = If(src Is Nothing, New Dictionary(Of String, Object), New Dictionary(Of String, Object)(src.Style))
                cell.CharFonts = If(src Is Nothing, Nothing, src.Clone().CharFonts)
            ElseIf paste = XlPasteType.xlPasteValuesAndNumberFormats Then
                cell.Style.Remove("NumberFormat")
                If src IsNot Nothing AndAlso src.Style.ContainsKey("NumberFormat") Then cell.Style("NumberFormat") = src.Style("NumberFormat")
            End If
            Tidy(r, c)
        End Sub

        Friend Function SetComment(r As Integer, c As Integer, text As String) As Comment
            Dim k = Key(r, c)
            If CommentMap.ContainsKey(k) Then CommentMap(k).Delete()
            Dim note As New Comment(Me, r, c, text)
            CommentMap(k) = note
            ShapeList.Add(note.Shape)
            Return note
        End Function

        Friend Function MergedAt(r As Integer, c As Integer) As Area?
            For Each m In Merged
                If m.Contains(r, c) Then Return m
            Next
            Return Nothing
        End Function

        ''' <summary>Inserts (or deletes) the cells of area, moving the cells below it down (up) or those to
        ''' its right right (left), with their comments and merged areas.</summary>
        Friend Sub ShiftCells(a As Area, vertical As Boolean, insert As Boolean)
            Dim size = If(vertical, a.Rows, a.Cols)
            Dim moves = Function(r As Integer, c As Integer) If(vertical, c >= a.C1 AndAlso c <= a.C2 AndAlso r >= a.R1, r >= a.R1 AndAlso r <= a.R2 AndAlso c >= a.C1)
            Dim gone = Function(r As Integer, c As Integer) Not insert AndAlso a.Contains(r, c)
            Dim target = Function(r As Integer, c As Integer) As Long
                             Dim d = If(insert, size, -size)
                             If (vertical AndAlso r + d > MaxRows) OrElse (Not vertical AndAlso c + d > MaxCols) Then Return -1
                             Return If(vertical, Key(r + d, c), Key(r, c + d))
                         End Function
            ShiftMap(Store, Nothing, moves, gone, target)
            ShiftMap(CommentMap, Sub(n) ShapeList.Remove(n.Shape), moves, gone, target)
            For Each pair In CommentMap
                pair.Value.MoveTo(KeyRow(pair.Key), KeyCol(pair.Key))
            Next
            For i = Merged.Count - 1 To 0 Step -1
                Dim m = Merged(i)
                If gone(m.R1, m.C1) Then
                    Merged.RemoveAt(i)
                ElseIf moves(m.R1, m.C1) Then
                    Dim k = target(m.R1, m.C1)
                    If k < 0 Then Merged.RemoveAt(i) : Continue For
                    Merged(i) = New Area(KeyRow(k), KeyCol(k), KeyRow(k) + m.Rows - 1, KeyCol(k) + m.Cols - 1)
                End If
            Next
            Changed()
        End Sub

        Private Shared Sub ShiftMap(Of T)(map As Dictionary(Of Long, T), onGone As Action(Of T), moves As Func(Of Integer, Integer, Boolean),
                                          gone As Func(Of Integer, Integer, Boolean), target As Func(Of Integer, Integer, Long))
            Dim copy = map.ToList()
            map.Clear()
            For Each pair In copy
                Dim r = KeyRow(pair.Key), c = KeyCol(pair.Key)
                If gone(r, c) Then
                    If onGone IsNot Nothing Then onGone(pair.Value)
                ElseIf moves(r, c) Then
                    Dim k = target(r, c)
                    If k >= 0 Then map(k) = pair.Value
                Else
                    map(pair.Key) = pair.Value
                End If
            Next
        End Sub

        ' ---- sizes ----

        Friend Function RowHeightOf(r As Integer) As Double
            If HiddenRows.Contains(r) Then Return 0
            Dim h As Double
            ' Rows default to 15 points and columns to 8.43 characters, and both defaults are
            ' fixed. ColumnPoints turns 8.43 into Math.Round(64.01) = 64 pixels, which is 48
            ' points. Excel takes these defaults from the workbook's standard font and the sheet's
            ' StandardWidth.
            Return If(RowHeights.TryGetValue(r, h), h, 15.0)
        End Function

        Friend Function ColumnWidthOf(c As Integer) As Double
            If HiddenCols.Contains(c) Then Return 0
            Dim w As Double
            Return If(ColWidths.TryGetValue(c, w), w, 8.43)
        End Function

        Private Function ColumnPoints(c As Integer) As Double
            Dim w = ColumnWidthOf(c)
            Return If(w = 0, 0, Math.Round(w * 7 + 5) * 0.75)
        End Function

        Friend Function RowTop(r As Integer) As Double
            Dim extra = RowHeights.Where(Function(p) p.Key < r).Sum(Function(p) p.Value - 15.0) -
                        HiddenRows.Where(Function(x) x < r).Sum(Function(x) If(RowHeights.ContainsKey(x), RowHeights(x), 15.0))
            Return (r - 1) * 15.0 + extra
        End Function

        Friend Function ColumnLeft(c As Integer) As Double
            Dim standard = Math.Round(8.43 * 7 + 5) * 0.75
            Dim extra = Enumerable.Range(1, Math.Max(0, c - 1)).Where(Function(x) ColWidths.ContainsKey(x) OrElse HiddenCols.Contains(x)).Sum(Function(x) ColumnPoints(x) - standard)
            Return (c - 1) * standard + extra
        End Function

        ''' <summary>The cell at a point (in points from the sheet's top-left corner).</summary>
        Friend Function CellAtPoint(x As Double, y As Double) As Range
            Dim r = 1, c = 1
            While r < MaxRows AndAlso RowTop(r + 1) <= y
                r += 1
            End While
            While c < MaxCols AndAlso ColumnLeft(c + 1) <= x
                c += 1
            End While
            Return New Range(Me, r, c, r, c)
        End Function

        ' ---- activation and selection ----

        Friend Function QualifiedName(withBook As Boolean) As String
            Dim text = If(withBook, "[" & Book.Name & "]", "") & Name
            If text.Any(Function(ch) Not Char.IsLetterOrDigit(ch) AndAlso ch <> "_"c AndAlso ch <> "["c AndAlso ch <> "]"c AndAlso ch <> "."c) Then
                Return "'" & text.Replace("'", "''") & "'"
            End If
            Return text
        End Function

        Public Sub Activate() Implements _Worksheet.Activate
            Book.ActivateSheet(Me)
        End Sub

        Public Sub [Select](Optional Replace As Object = Nothing)
            ' Replace is ignored, and the sheet just becomes active. In Excel, Replace False adds
            ' the sheet to the sheets already selected instead of replacing them.
            Book.ActivateSheet(Me)
        End Sub

        Friend Sub SelectRange(target As Range, active As Range)
            If Book.ActiveSheetObject IsNot Me Then Book.ActivateSheet(Me)
            Selection = target
            ActiveCell = active
            Application.SelectionObject = Nothing
            Application.OnSheetSelectionChange(Me, target)
        End Sub

        Public Sub Delete()
            Book.RemoveSheet(Me)
        End Sub

        ''' <summary>Copies the sheet before or after another sheet, or into a new workbook when neither is given.</summary>
        Public Sub Copy(Optional Before As Object = Nothing, Optional After As Object = Nothing)
            Dim targetBook = If(Not IsMissing(Before), CType(Before, Worksheet).Book, If(Not IsMissing(After), CType(After, Worksheet).Book, Nothing))
            If targetBook Is Nothing Then
                targetBook = Application.Workbooks.CreateEmpty()
            End If
            ' The copy takes cells, comments, merged areas, area styles, sizes, hidden rows and
            ' columns, and hyperlinks. It does not take shapes other than comment boxes,
            ' conditional formats, page breaks, labels, OLE objects, page setup, protection,
            ' visibility or filter state, all of which Excel's Copy carries over.
            Dim copy As New Worksheet(targetBook, targetBook.UniqueSheetName(Name))
            For Each pair In Store
                copy.Store(pair.Key) = pair.Value.Clone()
            Next
            For Each pair In CommentMap
                copy.SetComment(KeyRow(pair.Key), KeyCol(pair.Key), pair.Value.Text())
            Next
            copy.Merged.AddRange(Merged)
            copy.AreaStyles.AddRange(AreaStyles)
            For Each p In RowHeights : copy.RowHeights(p.Key) = p.Value : Next
            For Each p In ColWidths : copy.ColWidths(p.Key) = p.Value : Next
            copy.HiddenRows.UnionWith(HiddenRows)
            copy.HiddenCols.UnionWith(HiddenCols)
            For Each link In HyperlinkList
                copy.HyperlinkList.Add(New Hyperlink(copy, New Range(copy, link.Range.AreaList), link.Address, link.SubAddress, link.ScreenTip, link.TextToDisplay))
            Next
            targetBook.PlaceSheet(copy, Before, After)
            copy.Activate()
        End Sub

        Public Sub Move(Optional Before As Object = Nothing, Optional After As Object = Nothing)
            ' The sheet's Book is left unchanged, and the sheet is placed through its own
            ' workbook, even when Before or After is a sheet of another one. No new workbook is
            ' made when both are omitted, whereas Excel's Move goes into the other workbook or a
            ' new one.
            Book.SheetList.Remove(Me)
            Book.PlaceSheet(Me, Before, After)
        End Sub

        ''' <summary>Pastes the clipboard at Destination (or the selection); a cut moves the cells.</summary>
        Public Sub Paste(Optional Destination As Object = Nothing, Optional Link As Object = Nothing)
            Dim source = Application.Clipboard
            If source Is Nothing Then Throw New COMException("Paste method of Worksheet class failed")
            ' Link is ignored, so a linked paste gives plain copies here, not Excel's formulas
            ' that refer back to the source.
            Dim dest = If(IsMissing(Destination), Selection, CType(Destination, Range))
            source.CopyTo(dest, XlPasteType.xlPasteAll, False, False)
            If Application.ClipboardCut Then
                source.ClearMoved(dest)
                Application.CutCopyMode = 0
            End If
        End Sub

        Public Sub ShowAllData()
            ' With no rows filtered this does nothing, whereas Excel raises an error when the
            ' sheet is not in filter mode.
            HiddenRows.ExceptWith(FilterRows)
            FilterRows.Clear()
        End Sub

        Public Sub ResetAllPageBreaks()
            PageBreakList.Clear()
        End Sub

        ' ---- collections ----

        Public ReadOnly Property Comments As Comments
            Get
                Return New Comments(CommentMap.OrderBy(Function(p) KeyCol(p.Key)).ThenBy(Function(p) KeyRow(p.Key)).Select(Function(p) p.Value))
            End Get
        End Property

        Public ReadOnly Property Hyperlinks As Hyperlinks
            Get
                Return New Hyperlinks(Me, Nothing)
            End Get
        End Property

        Public ReadOnly Property Shapes As Shapes
            Get
                Return New Shapes(Me)
            End Get
        End Property

        Public ReadOnly Property HPageBreaks As HPageBreaks
            Get
                Return New HPageBreaks(Me)
            End Get
        End Property

        Public Function Labels(Optional Index As Object = Nothing) As Object
            Dim all As New Labels(Me)
            If IsMissing(Index) Then Return all
            Return all(Index)
        End Function

        Public Function OLEObjects(Optional Index As Object = Nothing) As Object
            Dim all As New OLEObjects(Me)
            If IsMissing(Index) Then Return all
            Return all(Index)
        End Function
    End Class

End Namespace
