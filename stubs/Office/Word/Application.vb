' Stand-in for Word's interop library, written for this project (the host program can't be had):
' the application object with its open documents; nothing is drawn or shown.
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Word

    Public Interface _Application
        Sub Activate()
    End Interface

    <ProgId("Word.Application")>
    Public Class Application
        Implements _Application

        Friend ReadOnly DocumentList As New List(Of Document)
        Friend ActiveDoc As Document

        Public Property Visible As Boolean
        Public Property ScreenUpdating As Boolean = True

        Public ReadOnly Property Documents As Documents
            Get
                Return New Documents(Me)
            End Get
        End Property

        Public ReadOnly Property ActiveDocument As Document
            Get
                If ActiveDoc Is Nothing Then Throw New COMException("This command is not available because no document is open.")
                Return ActiveDoc
            End Get
        End Property

        Public ReadOnly Property ActiveWindow As Window
            Get
                Return ActiveDocument.Window
            End Get
        End Property

        Public ReadOnly Property Selection As Selection
            Get
                Return ActiveDocument.Selection
            End Get
        End Property

        Public ReadOnly Property Options As New Options

        Public Function CentimetersToPoints(Centimeters As Single) As Single
            Return CSng(Centimeters * 72 / 2.54)
        End Function

        ''' <summary>
        ''' Does nothing here; Word's Activate brings its window to the front.
        ''' </summary>
        Public Sub Activate() Implements _Application.Activate
        End Sub

        ''' <summary>Closes every document without saving.</summary>
        Public Sub Quit(Optional SaveChanges As Object = Nothing, Optional OriginalFormat As Object = Nothing, Optional RouteDocument As Object = Nothing)
            ' SaveChanges is passed to each Close and the other arguments are ignored, so an
            ' omitted value closes without saving where Word prompts the user.
            For Each doc In DocumentList.ToList()
                doc.Close(SaveChanges)
            Next
        End Sub
    End Class

    Public Class Options
        Public ReadOnly Property DefaultBorderLineStyle As WdLineStyle = WdLineStyle.wdLineStyleSingle
    End Class

    Public Class Window
        Friend ReadOnly Pane As Pane

        Friend Sub New(doc As Document)
            Pane = New Pane(doc)
        End Sub

        Public ReadOnly Property ActivePane As Pane
            Get
                Return Pane
            End Get
        End Property
    End Class

    Public Class Pane
        Private ReadOnly viewObject As View

        Friend Sub New(doc As Document)
            viewObject = New View(doc)
        End Sub

        Public ReadOnly Property View As View
            Get
                Return viewObject
            End Get
        End Property
    End Class

    ''' <summary>Which story the document's selection works in: the body, or a section's primary header or footer.</summary>
    Public Class View
        Private ReadOnly doc As Document
        Private seek As WdSeekView = WdSeekView.wdSeekMainDocument
        Private sectionIndex As Integer
        Private bodyStart, bodyEnd As Integer

        Friend Sub New(doc As Document)
            Me.doc = doc
        End Sub

        Public Property SeekView As WdSeekView
            Get
                Return seek
            End Get
            Set(value As WdSeekView)
                Dim sel = doc.Selection
                If seek = WdSeekView.wdSeekMainDocument Then
                    bodyStart = sel.SpanStart
                    bodyEnd = sel.SpanEnd
                End If
                seek = value
                If value = WdSeekView.wdSeekMainDocument Then
                    sel.MoveTo(doc.Body, bodyStart, bodyEnd)
                Else
                    sectionIndex = 0
                    ShowHeaderFooter()
                End If
            End Set
        End Property

        Private Sub ShowHeaderFooter()
            ' Always section 0 and, for any value but wdSeekCurrentPageHeader, the primary footer,
            ' so wdSeekFirstPageHeader lands in a footer here, while Word opens the story asked
            ' for in the section holding the selection.
            Dim story = doc.SectionList(sectionIndex).StoryOf(seek = WdSeekView.wdSeekCurrentPageHeader, WdHeaderFooterIndex.wdHeaderFooterPrimary)
            doc.Selection.MoveTo(story, 0, 0)
        End Sub

        ''' <summary>Goes to the same header or footer of the next section.</summary>
        Public Function NextHeaderFooter() As Object
            If seek = WdSeekView.wdSeekMainDocument Then Throw New COMException("This command is available only in a header or footer.")
            If sectionIndex + 1 >= doc.SectionList.Count Then Throw New COMException("There is no next header or footer.")
            sectionIndex += 1
            ShowHeaderFooter()
            Return Nothing
        End Function
    End Class

End Namespace
