' Stand-in for Word's interop library, written for this project (the host program can't be had):
' ranges and the selection over a story, with finding, character formats and pictures.
Imports System.Text.RegularExpressions
Imports Microsoft.Office.Core

Namespace Microsoft.Office.Interop.Word

    Public Class Range
        Inherits Span

        Friend Sub New(story As Story, start As Integer, finish As Integer)
            story.Track(Me)
            SpanStart = start
            SpanEnd = finish
        End Sub

        ''' <summary>The text of the range; setting it replaces the text and the range then holds the new text.</summary>
        Public Property Text As String
            Get
                Return Story.GetText(SpanStart, SpanEnd)
            End Get
            Set(value As String)
                Dim start = SpanStart
                Dim format = If(SpanEnd > start AndAlso start < Story.Length, Story.Formats(start).Clone(), Story.FormatAt(start))
                Story.Delete(start, SpanEnd)
                start = Math.Min(start, Story.Length - 1)
                Story.Insert(start, If(value, ""), format:=format)
                SpanStart = start
                SpanEnd = start + If(value, "").Length
            End Set
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        Public ReadOnly Property Find As Find
            Get
                Return New Find(Me)
            End Get
        End Property

        Public Property HighlightColorIndex As WdColorIndex
            Get
                Return CType(Font.Read(Function(c) c.Highlight), WdColorIndex)
            End Get
            Set(value As WdColorIndex)
                Font.Write(Sub(c) c.Highlight = value)
            End Set
        End Property

        ''' <summary>The columns of the tables in the range.</summary>
        Public ReadOnly Property Columns As Columns
            Get
                Dim n = 0
                For Each t In Story.Tables
                    If t.EndPos > SpanStart AndAlso t.StartPos < Math.Max(SpanEnd, SpanStart + 1) Then n = Math.Max(n, t.ColumnCount)
                Next
                Return New Columns(n)
            End Get
        End Property

        ''' <summary>Copies the range to the clipboard; a whole document body takes its headers and footers along.</summary>
        Public Function Copy() As Object
            Dim f = Story.CopyOut(SpanStart, SpanEnd)
            Dim doc = Story.Document
            If doc IsNot Nothing AndAlso Story Is doc.Body AndAlso SpanStart = 0 AndAlso SpanEnd >= Story.Length Then f.Section = doc.SectionList(0)
            Clipboard.Held = f
            Return Nothing
        End Function

        ''' <summary>Replaces the range with what the clipboard holds; the range then holds the pasted text.</summary>
        Public Sub Paste()
            Dim f = Clipboard.Held
            If f Is Nothing Then Throw New InvalidOperationException("The clipboard is empty.")
            Dim start = SpanStart
            Dim atEnd = SpanEnd >= Story.Length
            Story.Delete(start, SpanEnd)
            If atEnd AndAlso f.Text.EndsWith(ChrW(13)) Then
                ' The story keeps its own last paragraph mark, so the copy's last mark is left out.
                Dim cut As New Fragment With {.Text = f.Text.Substring(0, f.Text.Length - 1), .Section = f.Section}
                cut.Formats.AddRange(f.Formats.Take(cut.Text.Length))
                cut.Tables.AddRange(f.Tables)
                f = cut
            End If
            start = Math.Min(start, Story.Length - 1)
            Dim n = Story.PasteIn(start, f)
            SpanStart = start
            SpanEnd = start + n
            Dim doc = Story.Document
            If f.Section IsNot Nothing AndAlso doc IsNot Nothing AndAlso Story Is doc.Body Then doc.SectionList(0).TakeHeadersFooters(f.Section)
        End Sub

        Friend ReadOnly Property Document As Document
            Get
                Return Story.Document
            End Get
        End Property

        ''' <summary>The table rows that the range touches.</summary>
        Friend Iterator Function TouchedRows() As IEnumerable(Of Row)
            Dim finish = Math.Max(SpanEnd, SpanStart + 1)
            For Each t In Story.Tables
                For Each r In t.RowList
                    If r.StartPos < finish AndAlso r.EndMark.SpanEnd > SpanStart Then Yield r
                Next
            Next
        End Function
    End Class

    Friend Module Clipboard
        ''' <summary>
        ''' The copy is kept in this shared field for Paste to read, not put on the system clipboard
        ''' as Word's Copy does, so other programs never see it.
        ''' </summary>
        Public Held As Fragment
    End Module

    Public Class Selection
        Inherits Range

        Friend Sub New(story As Story)
            MyBase.New(story, 0, 0)
        End Sub

        ''' <summary>Moves the selection to another story (a header, a footer, the body).</summary>
        Friend Sub MoveTo(story As Story, start As Integer, finish As Integer)
            story.Track(Me)
            SpanStart = start
            SpanEnd = finish
        End Sub

        Public ReadOnly Property Range As Range
            Get
                Return New Range(Story, SpanStart, SpanEnd)
            End Get
        End Property

        Public ReadOnly Property InlineShapes As InlineShapes
            Get
                Return New InlineShapes(Me)
            End Get
        End Property

        Public Function HomeKey(Optional Unit As Object = WdUnits.wdLine, Optional Extend As Object = WdMovementType.wdMove) As Integer
            ' Only wdStory is accepted here; Word's HomeKey also moves to the start of a line (its
            ' default unit), a column, a row or a cell, but this stub throws for every unit except
            ' the story.
            If CInt(Unit) <> WdUnits.wdStory Then Throw New ArgumentException("HomeKey moves by the story only here.")
            Dim moved = SpanStart
            SpanStart = 0
            If CInt(Extend) <> WdMovementType.wdExtend Then SpanEnd = 0
            Return moved
        End Function

        Public Function MoveRight(Optional Unit As Object = WdUnits.wdCharacter, Optional Count As Object = 1, Optional Extend As Object = WdMovementType.wdMove) As Integer
            Return MoveBy(CInt(Unit), CInt(Count), CInt(Extend) = WdMovementType.wdExtend)
        End Function

        Public Function MoveLeft(Optional Unit As Object = WdUnits.wdCharacter, Optional Count As Object = 1, Optional Extend As Object = WdMovementType.wdMove) As Integer
            Return MoveBy(CInt(Unit), -CInt(Count), CInt(Extend) = WdMovementType.wdExtend)
        End Function

        ''' <summary>Moves by characters; without extend, a selection first collapses to the side it moves to, and that counts as one move.</summary>
        Private Function MoveBy(unit As Integer, count As Integer, extend As Boolean) As Integer
            ' Word can also move by words, sentences, paragraphs and cells; this stub moves by
            ' characters only and throws for any other unit.
            If unit <> WdUnits.wdCharacter Then Throw New ArgumentException("The selection moves by characters only here.")
            If extend Then
                ' With extend only the end moves, and it stops at the start, so the selection can
                ' never flip to the left of its anchor as Word's selection can.
                Dim target = Math.Max(SpanStart, Math.Min(Story.Length, SpanEnd + count))
                Dim moved = Math.Abs(target - SpanEnd)
                SpanEnd = target
                Return moved
            End If
            Dim steps = Math.Abs(count)
            Dim pos As Integer
            Dim done = 0
            If SpanEnd > SpanStart AndAlso steps > 0 Then
                pos = If(count > 0, SpanEnd, SpanStart)
                steps -= 1
                done = 1
            Else
                pos = SpanStart
            End If
            Dim target2 = Math.Max(0, Math.Min(Story.Length - 1, pos + Math.Sign(count) * steps))
            done += Math.Abs(target2 - pos)
            SpanStart = target2
            SpanEnd = target2
            Return done
        End Function

        ''' <summary>The table cells in the selection.</summary>
        Public ReadOnly Property Cells As Cells
            Get
                Dim finish = Math.Max(SpanEnd, SpanStart + 1)
                Return New Cells(TouchedRows().SelectMany(Function(r) r.CellList).Where(Function(c) c.SpanStart < finish AndAlso c.SpanEnd > SpanStart))
            End Get
        End Property

        Public ReadOnly Property Rows As Rows
            Get
                Return New Rows(TouchedRows().ToList())
            End Get
        End Property

        ''' <summary>Widens the selection to the whole first table row it touches.</summary>
        Public Function SelectRow() As Object
            Dim r = TouchedRows().FirstOrDefault()
            If r Is Nothing Then Throw New InvalidOperationException("The selection is not in a table.")
            SpanStart = r.StartPos
            SpanEnd = r.EndMark.SpanEnd
            Return Nothing
        End Function
    End Class

    Public Class Find
        Private ReadOnly target As Range

        Friend Sub New(target As Range)
            Me.target = target
        End Sub

        Public Property Text As String = ""
        Public Property MatchWildcards As Boolean

        ''' <summary>
        ''' Empty here: this Find keeps no formatting criteria, so there is nothing for it to clear
        ''' as Word's ClearFormatting does.
        ''' </summary>
        Public Sub ClearFormatting()
        End Sub

        ''' <summary>
        ''' Looks for Text after a collapsed range, or inside a wider one; a match becomes the range.
        ''' Wildcards: ? one character, * any run, @ one or more of the last, [ ] [! ] [a-z] sets,
        ''' {n,m} counts, &lt; &gt; word edges, \ takes the next character as it is.
        ''' </summary>
        Public Function Execute() As Boolean
            ' Unlike Word's Execute, this one takes no arguments, so a find text, replacement,
            ' wrap or direction cannot be passed; it always searches forward and never replaces.
            Dim s = target.Story
            Dim finish = If(target.SpanEnd > target.SpanStart, target.SpanEnd, s.Length)
            Dim body = s.GetText(0, finish)
            Dim re = If(MatchWildcards, New Regex(WildcardPattern(Text)), New Regex(Regex.Escape(Text), RegexOptions.IgnoreCase))
            Dim m = re.Match(body, Math.Min(target.SpanStart, body.Length))
            Do While m.Success AndAlso m.Length = 0
                m = m.NextMatch()
            Loop
            If Not m.Success Then Return False
            target.SpanStart = m.Index
            target.SpanEnd = m.Index + m.Length
            Return True
        End Function

        Friend Shared Function WildcardPattern(text As String) As String
            Dim sb As New Text.StringBuilder
            Dim i = 0
            Do While i < text.Length
                Dim ch = text(i)
                Select Case ch
                    Case "\"c
                        i += 1
                        If i < text.Length Then sb.Append(Regex.Escape(text(i).ToString()))
                    Case "?"c
                        sb.Append("[\s\S]")
                    Case "*"c
                        sb.Append("[\s\S]*?")
                    Case "@"c
                        sb.Append("+")
                    Case "<"c
                        sb.Append("\b(?=\w)")
                    Case ">"c
                        sb.Append("\b(?<=\w)")
                    Case "("c, ")"c
                        sb.Append(ch)
                    Case "["c
                        Dim close = text.IndexOf("]"c, i + 1)
                        If close < 0 Then Throw New ArgumentException("A [ has no ].")
                        Dim inner = text.Substring(i + 1, close - i - 1)
                        Dim negate = inner.StartsWith("!")
                        If negate Then inner = inner.Substring(1)
                        sb.Append("[").Append(If(negate, "^", "")).Append(inner.Replace("\", "\\").Replace("^", "\^").Replace("[", "\[")).Append("]")
                        i = close
                    Case "{"c
                        Dim close = text.IndexOf("}"c, i + 1)
                        If close < 0 Then Throw New ArgumentException("A { has no }.")
                        sb.Append("{").Append(text.Substring(i + 1, close - i - 1).Replace(";", ",")).Append("}")
                        i = close
                    Case Else
                        sb.Append(Regex.Escape(ch.ToString()))
                End Select
                i += 1
            Loop
            Return sb.ToString()
        End Function
    End Class

    Public Class Font
        Private ReadOnly target As Range
        Friend Const Undefined As Integer = 9999999

        Friend Sub New(target As Range)
            Me.target = target
        End Sub

        ''' <summary>The value that every character of the range shares, else Undefined; a collapsed range reads the format typing would take.</summary>
        Friend Function Read(pick As Func(Of CharFormat, Integer)) As Integer
            Dim s = target.Story
            If target.SpanEnd <= target.SpanStart Then Return pick(s.FormatAt(target.SpanStart))
            Dim first = pick(s.Formats(target.SpanStart))
            For i = target.SpanStart + 1 To Math.Min(target.SpanEnd, s.Length) - 1
                If pick(s.Formats(i)) <> first Then Return Undefined
            Next
            Return first
        End Function

        Friend Sub Write(change As Action(Of CharFormat))
            Dim s = target.Story
            For i = target.SpanStart To Math.Min(target.SpanEnd, s.Length) - 1
                change(s.Formats(i))
            Next
        End Sub

        Public Property Color As WdColor
            Get
                Return CType(Read(Function(c) c.Color), WdColor)
            End Get
            Set(value As WdColor)
                Write(Sub(c) c.Color = value)
            End Set
        End Property

        Public Property Scaling As Integer
            Get
                Return Read(Function(c) c.Scaling)
            End Get
            Set(value As Integer)
                Write(Sub(c) c.Scaling = value)
            End Set
        End Property

        Public ReadOnly Property Borders As Borders
            Get
                Return New Borders(Me)
            End Get
        End Property
    End Class

    ''' <summary>A character's border is the same on every side, so each index gives the same border.</summary>
    Public Class Borders
        Private ReadOnly font As Font

        Friend Sub New(font As Font)
            Me.font = font
        End Sub

        Default Public ReadOnly Property Item(Index As Object) As Border
            Get
                Return New Border(font)
            End Get
        End Property
    End Class

    Public Class Border
        Private ReadOnly font As Font

        Friend Sub New(font As Font)
            Me.font = font
        End Sub

        Public Property LineStyle As WdLineStyle
            Get
                Return CType(font.Read(Function(c) c.Border), WdLineStyle)
            End Get
            Set(value As WdLineStyle)
                font.Write(Sub(c) c.Border = value)
            End Set
        End Property
    End Class

    Public Class InlineShapes
        Private ReadOnly target As Selection

        Friend Sub New(target As Selection)
            Me.target = target
        End Sub

        ''' <summary>Puts the picture in place of the selection, which then stands after it.</summary>
        Public Function AddPicture(FileName As String, Optional LinkToFile As Object = Nothing, Optional SaveWithDocument As Object = Nothing, Optional Range As Object = Nothing) As InlineShape
            ' LinkToFile, SaveWithDocument and Range are ignored; the picture always goes at the
            ' selection, whereas Word places it at the given Range when one is passed.
            Dim shape = InlineShape.FromFile(FileName)
            target.Text = Story.ShapeChar
            target.Story.Formats(target.SpanStart).Shape = shape
            target.SpanStart = target.SpanEnd
            Return shape
        End Function
    End Class

    Public Class InlineShape
        Friend Data As Byte()
        Friend FileName As String
        Private widthPoints, heightPoints As Single

        Public Property LockAspectRatio As MsoTriState = MsoTriState.msoFalse

        Public Property Width As Single
            Get
                Return widthPoints
            End Get
            Set(value As Single)
                If LockAspectRatio <> MsoTriState.msoFalse AndAlso widthPoints > 0 Then heightPoints = heightPoints * value / widthPoints
                widthPoints = value
            End Set
        End Property

        Public Property Height As Single
            Get
                Return heightPoints
            End Get
            Set(value As Single)
                If LockAspectRatio <> MsoTriState.msoFalse AndAlso heightPoints > 0 Then widthPoints = widthPoints * value / heightPoints
                heightPoints = value
            End Set
        End Property

        Friend Shared Function FromData(data As Byte(), fileName As String, width As Single, height As Single) As InlineShape
            Return New InlineShape With {.Data = data, .FileName = fileName, .widthPoints = width, .heightPoints = height}
        End Function

        ''' <summary>A picture at its own size: pixels at the image's resolution, in points.</summary>
        Friend Shared Function FromFile(path As String) As InlineShape
            Dim data = Global.System.IO.File.ReadAllBytes(path)
            Using stream As New Global.System.IO.MemoryStream(data), img = System.Drawing.Image.FromStream(stream)
                Return FromData(data, Global.System.IO.Path.GetFileName(path), CSng(img.Width * 72 / img.HorizontalResolution), CSng(img.Height * 72 / img.VerticalResolution))
            End Using
        End Function

        Friend Function CopyShape() As InlineShape
            Dim s = FromData(Data, FileName, widthPoints, heightPoints)
            s.LockAspectRatio = LockAspectRatio
            Return s
        End Function
    End Class

End Namespace
