' Stand-in for Word's interop library, written for this project (the host program can't be had):
' a document held in memory: its body, one section with headers and footers, and tables.
Namespace Microsoft.Office.Interop.Word

    Public Interface _Document
        Sub Save()
    End Interface

    Public Class Document
        Implements _Document

        Friend ReadOnly App As Application
        Friend ReadOnly Body As Story
        Friend ReadOnly SectionList As New List(Of Section)
        Friend ReadOnly Selection As Selection
        Friend ReadOnly Window As Window
        Friend Path As String = ""
        Friend IsReadOnly As Boolean

        Friend Sub New(app As Application)
            Me.App = app
            Body = New Story(Me)
            SectionList.Add(New Section(Me))
            Selection = New Selection(Body)
            Window = New Window(Me)
        End Sub

        Public ReadOnly Property Application As Application
            Get
                Return App
            End Get
        End Property

        Public ReadOnly Property Content As Range
            Get
                Return New Range(Body, 0, Body.Length)
            End Get
        End Property

        Public ReadOnly Property Sections As Sections
            Get
                Return New Sections(SectionList)
            End Get
        End Property

        Public ReadOnly Property Tables As Tables
            Get
                Return New Tables(Body.Tables.ToList())
            End Get
        End Property

        Public Sub Activate()
            App.ActiveDoc = Me
        End Sub

        ''' <summary>Saves to FileName; without an extension one is added for the format (16 .docx, 0 .doc, 2 .txt).</summary>
        Public Sub SaveAs(Optional FileName As Object = Nothing, Optional FileFormat As Object = Nothing)
            Dim target = CStr(FileName)
            ' A missing name throws here; Word instead saves under the current or default name,
            ' such as Doc1.docx.
            If String.IsNullOrEmpty(target) Then Throw New ArgumentException("SaveAs needs a file name.")
            ' Only 2 changes what is written: every other value, 0 or 17 included, gives a .docx
            ' package, where Word writes the format asked for.
            Dim format As Integer? = If(FileFormat Is Nothing, CType(Nothing, Integer?), CInt(FileFormat))
            If Global.System.IO.Path.GetExtension(target) = "" Then
                target &= If(format = 2, ".txt", If(format = 0, ".doc", ".docx"))
            End If
            DocumentFile.Save(Me, target, format)
            Path = Global.System.IO.Path.GetFullPath(target)
            IsReadOnly = False
        End Sub

        Public Sub Save() Implements _Document.Save
            ' For a document never saved, Word shows its Save As dialog; this stub throws instead.
            If Path = "" Then Throw New InvalidOperationException("The document has never been saved: use SaveAs.")
            If IsReadOnly Then Throw New InvalidOperationException("The document was opened read-only.")
            DocumentFile.Save(Me, Path, Nothing)
        End Sub

        ''' <summary>Closes the document, saving it first when SaveChanges is true.</summary>
        Public Sub Close(Optional SaveChanges As Object = Nothing, Optional OriginalFormat As Object = Nothing, Optional RouteDocument As Object = Nothing)
            ' Any value CBool reads as True saves, so wdPromptToSaveChanges (-2) saves without
            ' asking, and an omitted value closes without saving where Word prompts the user.
            If SaveChanges IsNot Nothing AndAlso CBool(SaveChanges) Then Save()
            App.DocumentList.Remove(Me)
            If App.ActiveDoc Is Me Then App.ActiveDoc = App.DocumentList.LastOrDefault()
        End Sub
    End Class

    Public Class Documents
        Private ReadOnly app As Application

        Friend Sub New(app As Application)
            Me.app = app
        End Sub

        Public Function Add(Optional Template As Object = Nothing, Optional NewTemplate As Object = Nothing, Optional DocumentType As Object = Nothing, Optional Visible As Object = Nothing) As Document
            Dim doc As New Document(app)
            If Template IsNot Nothing AndAlso CStr(Template) <> "" Then DocumentFile.Load(doc, CStr(Template))
            app.DocumentList.Add(doc)
            app.ActiveDoc = doc
            Return doc
        End Function

        ''' <summary>Reads a .docx (or a .doc that holds the same format) or a .txt file into a new document.</summary>
        Public Function Open(FileName As Object, Optional ConfirmConversions As Object = Nothing, Optional [ReadOnly] As Object = Nothing) As Document
            Dim doc As New Document(app)
            DocumentFile.Load(doc, CStr(FileName))
            doc.Path = Global.System.IO.Path.GetFullPath(CStr(FileName))
            doc.IsReadOnly = [ReadOnly] IsNot Nothing AndAlso CBool([ReadOnly])
            app.DocumentList.Add(doc)
            app.ActiveDoc = doc
            Return doc
        End Function
    End Class

    Public Class Section
        Friend ReadOnly Doc As Document
        Friend ReadOnly HeaderStories As New Dictionary(Of Integer, Story)
        Friend ReadOnly FooterStories As New Dictionary(Of Integer, Story)

        Friend Sub New(doc As Document)
            Me.Doc = doc
        End Sub

        Friend Function StoryOf(headers As Boolean, index As Integer) As Story
            Dim stories = If(headers, HeaderStories, FooterStories)
            If Not stories.ContainsKey(index) Then stories(index) = New Story(Doc)
            Return stories(index)
        End Function

        ''' <summary>
        ''' Only Headers is exposed; Word's Section also has Footers, which here are reached only
        ''' through the view's SeekView or StoryOf.
        ''' </summary>
        Public ReadOnly Property Headers As HeadersFooters
            Get
                Return New HeadersFooters(Me, True)
            End Get
        End Property

        ''' <summary>Takes copies of another section's headers and footers in place of its own.</summary>
        Friend Sub TakeHeadersFooters(other As Section)
            If other Is Me Then Return
            For Each pair In {(HeaderStories, other.HeaderStories), (FooterStories, other.FooterStories)}
                pair.Item1.Clear()
                For Each kv In pair.Item2
                    Dim s As New Story(Doc)
                    s.Delete(0, s.Length)
                    s.PasteIn(0, kv.Value.CopyOut(0, kv.Value.Length - 1))
                    pair.Item1(kv.Key) = s
                Next
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Offers only Count and enumeration; Word's Sections collection can also be indexed from 1.
    ''' </summary>
    Public Class Sections
        Implements IEnumerable

        Private ReadOnly list As List(Of Section)

        Friend Sub New(list As List(Of Section))
            Me.list = list
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return list.GetEnumerator()
        End Function
    End Class

    Public Class HeadersFooters
        Private ReadOnly section As Section
        Private ReadOnly headers As Boolean

        Friend Sub New(section As Section, headers As Boolean)
            Me.section = section
            Me.headers = headers
        End Sub

        Default Public ReadOnly Property Item(Index As WdHeaderFooterIndex) As HeaderFooter
            Get
                Return New HeaderFooter(section.StoryOf(headers, Index))
            End Get
        End Property
    End Class

    Public Class HeaderFooter
        Private ReadOnly story As Story

        Friend Sub New(story As Story)
            Me.story = story
        End Sub

        Public ReadOnly Property Range As Range
            Get
                Return New Range(story, 0, story.Length)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Offers enumeration only, without the Count or Item that Word's Tables collection has.
    ''' </summary>
    Public Class Tables
        Implements IEnumerable

        Private ReadOnly list As List(Of Table)

        Friend Sub New(list As List(Of Table))
            Me.list = list
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return list.GetEnumerator()
        End Function
    End Class

    ''' <summary>A table inside a story: rows of cells, each cell's text ending in Chr(13) Chr(7), and each row ending in the same mark.</summary>
    Public Class Table
        Friend Story As Story
        Friend ReadOnly RowList As New List(Of Row)

        Friend ReadOnly Property StartPos As Integer
            Get
                Return RowList(0).StartPos
            End Get
        End Property

        Friend ReadOnly Property EndPos As Integer
            Get
                Return RowList(RowList.Count - 1).EndMark.SpanEnd
            End Get
        End Property

        Friend ReadOnly Property ColumnCount As Integer
            Get
                Return RowList.Max(Function(r) r.CellList.Count)
            End Get
        End Property

        Friend Function Layout(origin As Integer) As TableLayout
            Return New TableLayout With {
                .Offset = StartPos - origin,
                .Rows = RowList.Select(Function(r) r.CellList.Select(Function(c) c.SpanEnd - c.SpanStart).ToList()).ToList()}
        End Function

        Friend Shared Function FromLayout(story As Story, pos As Integer, rows As List(Of List(Of Integer))) As Table
            Dim t As New Table With {.Story = story}
            For Each widths In rows
                Dim r As New Row With {.Table = t}
                For Each w In widths
                    r.CellList.Add(New Cell(story, pos, pos + w))
                    pos += w
                Next
                r.EndMark = New Cell(story, pos, pos + 2)
                pos += 2
                t.RowList.Add(r)
            Next
            Return t
        End Function

        Public Function Cell(Row As Integer, Column As Integer) As Cell
            ' Word reports a row or column out of range as a COMException; this stub throws
            ' ArgumentOutOfRangeException with the same message.
            If Row < 1 OrElse Row > RowList.Count OrElse Column < 1 OrElse Column > RowList(Row - 1).CellList.Count Then
                Throw New ArgumentOutOfRangeException(NameOf(Row), "The requested member of the collection does not exist.")
            End If
            Return RowList(Row - 1).CellList(Column - 1)
        End Function

        Public ReadOnly Property Range As Range
            Get
                Return New Range(Story, StartPos, EndPos)
            End Get
        End Property

        Public ReadOnly Property Rows As Rows
            Get
                Return New Rows(RowList.ToList())
            End Get
        End Property
    End Class

    Friend Class Row
        Public Table As Table
        Public ReadOnly CellList As New List(Of Cell)
        Public EndMark As Cell

        Public ReadOnly Property StartPos As Integer
            Get
                Return If(CellList.Count > 0, CellList(0).SpanStart, EndMark.SpanStart)
            End Get
        End Property
    End Class

    Public Class Rows
        Private ReadOnly list As List(Of Row)

        Friend Sub New(list As List(Of Row))
            Me.list = list
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property

        ''' <summary>Takes the rows, their text and marks, out of the story.</summary>
        Public Sub Delete()
            For Each r In list.OrderByDescending(Function(x) x.StartPos)
                r.Table.Story.Delete(r.StartPos, r.EndMark.SpanEnd)
            Next
        End Sub
    End Class

    Public Class Columns
        Private ReadOnly n As Integer

        Friend Sub New(count As Integer)
            n = count
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return n
            End Get
        End Property
    End Class

    Public Class Cell
        Inherits Span

        Friend Sub New(story As Story, start As Integer, finish As Integer)
            story.Track(Me)
            SpanStart = start
            SpanEnd = finish
        End Sub

        ''' <summary>The cell's text with its end-of-cell mark.</summary>
        Public ReadOnly Property Range As Range
            Get
                Return New Range(Story, SpanStart, SpanEnd)
            End Get
        End Property

        Public Sub [Select]()
            Story.Document.Selection.MoveTo(Story, SpanStart, SpanEnd)
        End Sub
    End Class

    Public Class Cells
        Implements IEnumerable

        Private ReadOnly list As List(Of Cell)

        Friend Sub New(cells As IEnumerable(Of Cell))
            list = cells.ToList()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return list.GetEnumerator()
        End Function
    End Class

End Namespace
