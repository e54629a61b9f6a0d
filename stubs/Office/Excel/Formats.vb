' Stand-in for Excel's interop library, written for this project (the host program can't be had):
' fonts, fills, borders and conditional formats; they are stored with the cells, nothing is drawn.
Namespace Microsoft.Office.Interop.Excel

    Partial Public Class Font
        Private ReadOnly target As IStyleTarget

        Friend Sub New(target As IStyleTarget)
            Me.target = target
        End Sub

        Public Property Bold As Object
            Get
                Return target.GetStyle("Font.Bold")
            End Get
            Set(v As Object)
                target.SetStyle("Font.Bold", CBool(v))
            End Set
        End Property

        Public Property Italic As Object
            Get
                Return target.GetStyle("Font.Italic")
            End Get
            Set(v As Object)
                target.SetStyle("Font.Italic", CBool(v))
            End Set
        End Property

        Public Property Underline As Object
            Get
                Return target.GetStyle("Font.Underline")
            End Get
            Set(v As Object)
                target.SetStyle("Font.Underline", If(TypeOf v Is Boolean, If(CBool(v), 2, -4142), CInt(v)))
            End Set
        End Property

        Public Property Name As Object
            Get
                Return target.GetStyle("Font.Name")
            End Get
            Set(v As Object)
                target.SetStyle("Font.Name", CStr(v))
            End Set
        End Property

        Public Property Size As Object
            Get
                Return target.GetStyle("Font.Size")
            End Get
            Set(v As Object)
                target.SetStyle("Font.Size", CDbl(v))
            End Set
        End Property

        Public Property Color As Object
            Get
                Return target.GetStyle("Font.Color")
            End Get
            Set(v As Object)
                target.SetStyle("Font.Color", CDbl(v))
                target.SetStyle("Font.ColorIndex", Palette.IndexOf(CDbl(v)))
            End Set
        End Property

        Public Property ColorIndex As Object
            Get
                Return target.GetStyle("Font.ColorIndex")
            End Get
            Set(v As Object)
                target.SetStyle("Font.ColorIndex", CInt(v))
                target.SetStyle("Font.Color", Palette.ColorOf(CInt(v), 0))
            End Set
        End Property
    End Class

    ''' <summary>The colours of the first palette entries, for ColorIndex and Color to agree.</summary>
    Friend Module Palette
        ''' <summary>
        ''' Only the first eight entries of Excel's 56-colour palette are known. Setting Color to
        ''' any other colour records index 56, even when the colour matches a later palette entry. A
        ''' ColorIndex above eight gives the automatic colour passed to ColorOf instead of that
        ''' entry's colour.
        ''' </summary>
        Private ReadOnly colors As Double() = {0, 16777215, 255, 65280, 16711680, 65535, 16711935, 16776960}

        Public Function ColorOf(index As Integer, automatic As Double) As Double
            Return If(index >= 1 AndAlso index <= colors.Length, colors(index - 1), automatic)
        End Function

        Public Function IndexOf(color As Double) As Integer
            Dim i = Array.IndexOf(colors, color)
            Return If(i >= 0, i + 1, 56)
        End Function
    End Module

    Partial Public Class Interior
        Private ReadOnly target As IStyleTarget

        Friend Sub New(target As IStyleTarget)
            Me.target = target
        End Sub

        Public Property Color As Object
            Get
                Return target.GetStyle("Interior.Color")
            End Get
            Set(v As Object)
                target.SetStyle("Interior.Color", CDbl(v))
                target.SetStyle("Interior.ColorIndex", Palette.IndexOf(CDbl(v)))
                target.SetStyle("Interior.Pattern", 1)
            End Set
        End Property

        Public Property ColorIndex As Object
            Get
                Return target.GetStyle("Interior.ColorIndex")
            End Get
            Set(v As Object)
                Dim index = CInt(v)
                target.SetStyle("Interior.ColorIndex", index)
                target.SetStyle("Interior.Color", Palette.ColorOf(index, 16777215))
                target.SetStyle("Interior.Pattern", If(index = XlColorIndex.xlColorIndexNone, -4142, 1))
            End Set
        End Property

        Public Property Pattern As Object
            Get
                Return target.GetStyle("Interior.Pattern")
            End Get
            Set(v As Object)
                target.SetStyle("Interior.Pattern", CInt(v))
            End Set
        End Property

        Public Property ThemeColor As Object
            Get
                Return target.GetStyle("Interior.ThemeColor")
            End Get
            Set(v As Object)
                target.SetStyle("Interior.ThemeColor", CInt(v))
            End Set
        End Property
    End Class

    ''' <summary>The borders of a range: Item(index) is one edge; LineStyle, Weight and Color set all four
    ''' edges of every cell.</summary>
    Partial Public Class Borders
        Implements IEnumerable

        Private ReadOnly target As IStyleTarget

        Friend Sub New(target As IStyleTarget)
            Me.target = target
        End Sub

        Default Public ReadOnly Property Item(Index As XlBordersIndex) As Border
            Get
                Return New Border(target, Index)
            End Get
        End Property

        Private Sub SetAll(part As String, v As Object)
            Dim range = TryCast(target, Range)
            If range Is Nothing Then
                For i = 7 To 10
                    target.SetStyle("Border." & i & "." & part, v)
                Next
                Return
            End If
            ' Every cell's own four edges.
            Dim cells As New Range(range.Sheet, range.AreaList)
            For i = 7 To 10
                cells.SetStyle("Border." & i & "." & part, v)
            Next
        End Sub

        Public Property LineStyle As Object
            Get
                Return target.GetStyle("Border.7.LineStyle")
            End Get
            Set(v As Object)
                SetAll("LineStyle", CInt(v))
            End Set
        End Property

        Public Property Weight As Object
            Get
                Return target.GetStyle("Border.7.Weight")
            End Get
            Set(v As Object)
                SetAll("Weight", CInt(v))
            End Set
        End Property

        Public Property Color As Object
            Get
                Return target.GetStyle("Border.7.Color")
            End Get
            Set(v As Object)
                SetAll("Color", CDbl(v))
            End Set
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return 6
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Enumerable.Range(7, 6).Select(Function(i) Item(CType(i, XlBordersIndex))).GetEnumerator()
        End Function
    End Class

    ''' <summary>One edge of a range. The outer edges are kept on the cells along them; the inside edges as the
    ''' bottom (right) edge of every cell but the last row (column).</summary>
    Partial Public Class Border
        Private ReadOnly target As IStyleTarget
        Private ReadOnly index As XlBordersIndex

        Friend Sub New(target As IStyleTarget, index As XlBordersIndex)
            Me.target = target
            Me.index = index
        End Sub

        Private Function EdgeCells() As IStyleTarget
            Dim range = TryCast(target, Range)
            If range Is Nothing Then Return target
            Dim areas = range.AreaList.Select(Function(a)
                                                  Select Case index
                                                      Case XlBordersIndex.xlEdgeLeft : Return New Area(a.R1, a.C1, a.R2, a.C1)
                                                      Case XlBordersIndex.xlEdgeTop : Return New Area(a.R1, a.C1, a.R1, a.C2)
                                                      Case XlBordersIndex.xlEdgeBottom : Return New Area(a.R2, a.C1, a.R2, a.C2)
                                                      Case XlBordersIndex.xlEdgeRight : Return New Area(a.R1, a.C2, a.R2, a.C2)
                                                      Case XlBordersIndex.xlInsideHorizontal : Return If(a.Rows > 1, New Area(a.R1, a.C1, a.R2 - 1, a.C2), New Area(0, 0, 0, 0))
                                                      Case Else : Return If(a.Cols > 1, New Area(a.R1, a.C1, a.R2, a.C2 - 1), New Area(0, 0, 0, 0))
                                                  End Select
                                              End Function).Where(Function(a) a.R1 > 0).ToList()
            If areas.Count = 0 Then Return Nothing
            Return New Range(range.Sheet, areas)
        End Function

        Private ReadOnly Property Edge As Integer
            Get
                Select Case index
                    Case XlBordersIndex.xlInsideHorizontal : Return XlBordersIndex.xlEdgeBottom
                    Case XlBordersIndex.xlInsideVertical : Return XlBordersIndex.xlEdgeRight
                End Select
                Return index
            End Get
        End Property

        Private Function GetPart(part As String) As Object
            Dim cells = EdgeCells()
            Return If(cells Is Nothing, Nothing, cells.GetStyle("Border." & Edge & "." & part))
        End Function

        Private Sub SetPart(part As String, v As Object)
            Dim cells = EdgeCells()
            If cells IsNot Nothing Then cells.SetStyle("Border." & Edge & "." & part, v)
        End Sub

        Public Property LineStyle As Object
            Get
                Return GetPart("LineStyle")
            End Get
            Set(v As Object)
                SetPart("LineStyle", CInt(v))
            End Set
        End Property

        Public Property Weight As Object
            Get
                Return GetPart("Weight")
            End Get
            Set(v As Object)
                SetPart("Weight", CInt(v))
            End Set
        End Property

        Public Property Color As Object
            Get
                Return GetPart("Color")
            End Get
            Set(v As Object)
                SetPart("Color", CDbl(v))
            End Set
        End Property
    End Class

    ''' <summary>Part of a cell's text; its Font formats those characters only.</summary>
    Partial Public Class Characters
        Implements IStyleTarget

        Private ReadOnly sheet As Worksheet
        Private ReadOnly row, col, start, length As Integer
        ''' <summary>For text that is no cell's (a shape's): where it is read and written, and its font.</summary>
        Private ReadOnly source As Func(Of String)
        Private ReadOnly sink As Action(Of String)
        Private ReadOnly ownStyle As Dictionary(Of String, Object)

        Friend Sub New(sheet As Worksheet, row As Integer, col As Integer, start As Integer, length As Integer)
            Me.sheet = sheet : Me.row = row : Me.col = col : Me.start = start : Me.length = length
        End Sub

        Friend Sub New(source As Func(Of String), sink As Action(Of String), style As Dictionary(Of String, Object))
            Me.source = source : Me.sink = sink : ownStyle = style : start = 1 : length = Integer.MaxValue
        End Sub

        Private ReadOnly Property FullText As String
            Get
                If sheet Is Nothing Then Return source()
                Return GeneralText(sheet.CellValue(row, col))
            End Get
        End Property

        Public Property Text As String
            Get
                Dim s = FullText
                If start > s.Length Then Return ""
                Return s.Substring(start - 1, Math.Min(length, s.Length - start + 1))
            End Get
            Set(v As String)
                Dim s = FullText
                Dim first = Math.Min(start - 1, s.Length)
                Dim rest = Math.Min(length, s.Length - first)
                Dim result = s.Substring(0, first) & v & s.Substring(first + rest)
                If sheet Is Nothing Then sink(result) Else sheet.SetCellInput(row, col, result)
            End Set
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        Private Function GetStyle(name As String) As Object Implements IStyleTarget.GetStyle
            If sheet Is Nothing Then Return If(ownStyle.ContainsKey(name), ownStyle(name), Nothing)
            Dim cell = sheet.GetCell(row, col)
            Dim fonts As Dictionary(Of String, Object) = Nothing
            Dim v As Object = Nothing
            ' Only the first character's setting is read, so a run of characters with mixed fonts
            ' gives that character's value, where Excel gives Null.
            If cell IsNot Nothing AndAlso cell.CharFonts IsNot Nothing AndAlso cell.CharFonts.TryGetValue(start - 1, fonts) AndAlso fonts.TryGetValue(name, v) Then Return v
            Return sheet.CellStyle(row, col, name)
        End Function

        Private Sub SetStyle(name As String, value As Object) Implements IStyleTarget.SetStyle
            If sheet Is Nothing Then ownStyle(name) = value : Return
            Dim cell = sheet.GetOrAddCell(row, col)
            If cell.CharFonts Is Nothing Then cell.CharFonts = New Dictionary(Of Integer, Dictionary(Of String, Object))
            For i = start - 1 To Math.Min(start - 1 + length, FullText.Length) - 1
                If Not cell.CharFonts.ContainsKey(i) Then cell.CharFonts(i) = New Dictionary(Of String, Object)
                cell.CharFonts(i)(name) = value
            Next
        End Sub
    End Class

    Partial Public Class FormatConditions
        Implements IEnumerable

        Private ReadOnly range As Range

        Friend Sub New(range As Range)
            Me.range = range
        End Sub

        Private ReadOnly Property Items As List(Of FormatCondition)
            Get
                Return range.Sheet.ConditionList.Where(Function(f) f.AppliesTo.AreaList.Any(Function(a) range.AreaList.Any(Function(b) a.Intersects(b)))).ToList()
            End Get
        End Property

        Public Function Add(Type As XlFormatConditionType, Optional [Operator] As Object = Nothing, Optional Formula1 As Object = Nothing,
                            Optional Formula2 As Object = Nothing) As Object
            Dim condition As New FormatCondition(range) With {.Type = Type}
            condition.Modify(Type, [Operator], Formula1, Formula2)
            range.Sheet.ConditionList.Add(condition)
            Return condition
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                Return Items(CInt(Index) - 1)
            End Get
        End Property

        Public Sub Delete()
            For Each f In Items
                f.Delete()
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function
    End Class

    Partial Public Class FormatCondition
        Implements IStyleTarget

        Friend ReadOnly AppliesTo As Range
        Private ReadOnly style As New Dictionary(Of String, Object)

        Friend Sub New(appliesTo As Range)
            Me.AppliesTo = appliesTo
        End Sub

        Public Property Type As Integer
        Public Property [Operator] As Integer
        Public Property Formula1 As String
        Public Property Formula2 As String
        Public Property StopIfTrue As Boolean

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

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        Public ReadOnly Property Priority As Integer
            Get
                Return AppliesTo.Sheet.ConditionList.IndexOf(Me) + 1
            End Get
        End Property

        ''' <summary>
        ''' Type, operator and formulas are only stored. This stub never evaluates a condition, so
        ''' its Font, Interior and Borders formats never apply to any cell, unlike in Excel.
        ''' </summary>
        Public Sub Modify(Type As XlFormatConditionType, Optional [Operator] As Object = Nothing, Optional Formula1 As Object = Nothing, Optional Formula2 As Object = Nothing)
            Me.Type = Type
            If Not IsMissing([Operator]) Then Me.Operator = CInt([Operator])
            Me.Formula1 = If(IsMissing(Formula1), Nothing, CStr(Formula1))
            Me.Formula2 = If(IsMissing(Formula2), Nothing, CStr(Formula2))
        End Sub

        Public Sub SetFirstPriority()
            Dim list = AppliesTo.Sheet.ConditionList
            list.Remove(Me)
            list.Insert(0, Me)
        End Sub

        Public Sub Delete()
            AppliesTo.Sheet.ConditionList.Remove(Me)
        End Sub

        Private Function GetStyle(name As String) As Object Implements IStyleTarget.GetStyle
            Dim v As Object = Nothing
            Return If(style.TryGetValue(name, v), v, Nothing)
        End Function

        Private Sub SetStyle(name As String, value As Object) Implements IStyleTarget.SetStyle
            style(name) = value
        End Sub
    End Class

    Partial Public Class Style
        Private ReadOnly owner As Styles

        Friend Sub New(owner As Styles, name As String, builtIn As Boolean)
            Me.owner = owner
            Me.Name = name
            Me.BuiltIn = builtIn
        End Sub

        Public ReadOnly Property Name As String
        Public ReadOnly Property BuiltIn As Boolean

        Public Function Delete() As Object
            If BuiltIn AndAlso Name = "Normal" Then Throw New Global.System.Runtime.InteropServices.COMException("The Normal style can't be deleted.")
            owner.Items.Remove(Me)
            Return True
        End Function
    End Class

    Partial Public Class Styles
        Implements IEnumerable

        Friend ReadOnly Items As New List(Of Style)

        ''' <summary>
        ''' Only four built-in styles exist here, while an Excel workbook has many more, such as
        ''' Good, Bad and Heading 1. A Style here also carries no formats, only its name and its
        ''' built-in flag.
        ''' </summary>
        Public Sub New()
            For Each name In {"Normal", "Comma", "Currency", "Percent"}
                Items.Add(New Style(Me, name, True))
            Next
        End Sub

        ''' <summary>
        ''' BasedOn is ignored. Excel takes the format of the given cell as the basis for the new
        ''' style, but here the style gets no formats at all.
        ''' </summary>
        Public Function Add(Name As String, Optional BasedOn As Object = Nothing) As Style
            Dim s As New Style(Me, Name, False)
            Items.Add(s)
            Return s
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Style
            Get
                ' A name that matches no style makes First throw InvalidOperationException, where
                ' Excel raises a COMException.
                If TypeOf Index Is String Then Return Items.First(Function(s) s.Name = CStr(Index))
                Return Items(CInt(Index) - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.ToList().GetEnumerator()
        End Function
    End Class

End Namespace
