' Stand-in for Word's interop library, written for this project (the host program can't be had):
' a story is one run of text (the body, a header, a footer) with a format for each character;
' ranges, selections and table cells are spans over it that move as text goes in and out.
Imports System.Text

Namespace Microsoft.Office.Interop.Word

    ''' <summary>The look of one character.</summary>
    Friend Class CharFormat
        Public Color As Integer = WdColor.wdColorAutomatic
        Public Scaling As Integer = 100
        Public Border As Integer = WdLineStyle.wdLineStyleNone
        Public Highlight As Integer = 0
        ''' <summary>The picture that this character stands for (its text is Chr(1)).</summary>
        Public Shape As InlineShape

        Public Function Clone() As CharFormat
            Dim c = CType(MemberwiseClone(), CharFormat)
            c.Shape = Nothing
            Return c
        End Function
    End Class

    ''' <summary>A stretch of a story from Start to End (End not included).</summary>
    Public MustInherit Class Span
        Friend Story As Story
        Friend SpanStart As Integer
        Friend SpanEnd As Integer
    End Class

    Friend Class Story
        Public Const CellMark As String = ChrW(13) & ChrW(7)
        Public Const ShapeChar As Char = ChrW(1)

        Public ReadOnly Text As New StringBuilder
        Public ReadOnly Formats As New List(Of CharFormat)
        Public ReadOnly Tables As New List(Of Table)
        Public ReadOnly Document As Document
        Private ReadOnly spans As New List(Of WeakReference(Of Span))

        Public Sub New(document As Document)
            Me.Document = document
            Text.Append(ChrW(13))
            Formats.Add(New CharFormat)
        End Sub

        Public ReadOnly Property Length As Integer
            Get
                Return Text.Length
            End Get
        End Property

        Public Sub Track(s As Span)
            s.Story = Me
            spans.Add(New WeakReference(Of Span)(s))
        End Sub

        Private Iterator Function LiveSpans() As IEnumerable(Of Span)
            Dim dead = 0
            For Each w In spans.ToList()
                Dim s As Span = Nothing
                If w.TryGetTarget(s) AndAlso s.Story Is Me Then
                    Yield s
                Else
                    dead += 1
                End If
            Next
            If dead > 100 Then spans.RemoveAll(Function(w)
                                                    Dim s As Span = Nothing
                                                    Return Not w.TryGetTarget(s) OrElse s.Story IsNot Me
                                                End Function)
        End Function

        ''' <summary>The format that text typed at pos takes: the character before it, else the one at it.</summary>
        Public Function FormatAt(pos As Integer) As CharFormat
            If pos > 0 AndAlso pos <= Formats.Count Then Return Formats(pos - 1).Clone()
            If pos < Formats.Count Then Return Formats(pos).Clone()
            Return New CharFormat
        End Function

        ''' <summary>Puts text at pos; spans that start after pos, or end after it, move on.</summary>
        Public Sub Insert(pos As Integer, s As String, Optional formatList As IList(Of CharFormat) = Nothing, Optional format As CharFormat = Nothing)
            If s = "" Then Return
            pos = Math.Max(0, Math.Min(pos, Length - 1))
            If format Is Nothing Then format = FormatAt(pos)
            Text.Insert(pos, s)
            For i = 0 To s.Length - 1
                Formats.Insert(pos + i, If(formatList IsNot Nothing, formatList(i), format.Clone()))
            Next
            For Each sp In LiveSpans()
                If sp.SpanStart > pos Then sp.SpanStart += s.Length
                If sp.SpanEnd > pos Then sp.SpanEnd += s.Length
            Next
        End Sub

        ''' <summary>Takes out the text from start to finish; the story's last paragraph mark stays.</summary>
        Public Sub Delete(start As Integer, finish As Integer)
            finish = Math.Min(finish, Length - 1)
            start = Math.Max(0, start)
            Dim n = finish - start
            If n <= 0 Then Return
            Text.Remove(start, n)
            Formats.RemoveRange(start, n)
            For Each sp In LiveSpans()
                sp.SpanStart = Moved(sp.SpanStart, start, finish)
                sp.SpanEnd = Moved(sp.SpanEnd, start, finish)
            Next
            For Each t In Tables
                t.RowList.RemoveAll(Function(r) r.EndMark.SpanEnd = r.EndMark.SpanStart)
            Next
            Tables.RemoveAll(Function(t) t.RowList.Count = 0)
        End Sub

        Public Shared Function Moved(p As Integer, start As Integer, finish As Integer) As Integer
            If p >= finish Then Return p - (finish - start)
            If p > start Then Return start
            Return p
        End Function

        Public Function GetText(start As Integer, finish As Integer) As String
            start = Math.Max(0, Math.Min(start, Length))
            finish = Math.Max(start, Math.Min(finish, Length))
            Return Text.ToString(start, finish - start)
        End Function

        ''' <summary>A copy of a stretch: its text, formats and the tables wholly inside it.</summary>
        Public Function CopyOut(start As Integer, finish As Integer) As Fragment
            Dim f As New Fragment With {.Text = GetText(start, finish)}
            For i = start To start + f.Text.Length - 1
                Dim c = Formats(i).Clone()
                If Formats(i).Shape IsNot Nothing Then c.Shape = Formats(i).Shape.CopyShape()
                f.Formats.Add(c)
            Next
            For Each t In Tables
                If t.StartPos >= start AndAlso t.EndPos <= finish Then f.Tables.Add(t.Layout(start))
            Next
            Return f
        End Function

        ''' <summary>Puts a copied stretch at pos and returns its length.</summary>
        Public Function PasteIn(pos As Integer, f As Fragment) As Integer
            pos = Math.Max(0, Math.Min(pos, Length - 1))
            Dim list = f.Formats.Select(Function(c)
                                            Dim n = c.Clone()
                                            If c.Shape IsNot Nothing Then n.Shape = c.Shape.CopyShape()
                                            Return n
                                        End Function).ToList()
            Insert(pos, f.Text, list)
            For Each layout In f.Tables
                Tables.Add(Table.FromLayout(Me, pos + layout.Offset, layout.Rows))
            Next
            Tables.Sort(Function(a, b) a.StartPos.CompareTo(b.StartPos))
            Return f.Text.Length
        End Function

        ''' <summary>Adds a table at the end of the story, before its last paragraph mark.</summary>
        Public Function AppendTable(cells As List(Of List(Of String))) As Table
            Dim pos = Length - 1
            Dim layout As New List(Of List(Of Integer))
            Dim sb As New StringBuilder
            For Each row In cells
                Dim widths As New List(Of Integer)
                For Each c In row
                    sb.Append(c).Append(CellMark)
                    widths.Add(c.Length + 2)
                Next
                sb.Append(CellMark)
                layout.Add(widths)
            Next
            Insert(pos, sb.ToString())
            Dim t = Table.FromLayout(Me, pos, layout)
            Tables.Add(t)
            Return t
        End Function
    End Class

    ''' <summary>Where a table stands from a fragment's start, and the length of each cell, row by row.</summary>
    Friend Class TableLayout
        Public Offset As Integer
        Public Rows As List(Of List(Of Integer))
    End Class

    ''' <summary>What Copy holds: text, formats and table layouts.</summary>
    Friend Class Fragment
        Public Text As String
        Public ReadOnly Formats As New List(Of CharFormat)
        Public ReadOnly Tables As New List(Of TableLayout)
        ''' <summary>Headers and footers, when the copy was a whole document body.</summary>
        Public Section As Section
    End Class

End Namespace
