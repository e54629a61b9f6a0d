' Stand-in for Excel's interop library, written for this project (the host program can't be had):
' comments, hyperlinks, shapes, controls, page breaks, page setup, protection and sorting of a worksheet.
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core

Namespace Microsoft.Office.Interop.Excel

    Partial Public Class Comment
        Private ReadOnly sheet As Worksheet
        Private row, col As Integer
        Private noteText As String

        Friend Sub New(sheet As Worksheet, row As Integer, col As Integer, text As String)
            Me.sheet = sheet : Me.row = row : Me.col = col : noteText = text
            Shape = New Shape(sheet, MsoShapeType.msoComment) With {.Name = "Comment " & (sheet.CommentMap.Count + 1), .Width = 96, .Height = 55.5,
                .Visible = MsoTriState.msoFalse, .Owner = Me, .TextSource = Function() noteText, .TextSink = Sub(t) noteText = t}
            MoveTo(row, col)
        End Sub

        Friend Sub MoveTo(r As Integer, c As Integer)
            row = r : col = c
            Shape.Left = CSng(sheet.ColumnLeft(c + 1) + 11)
            Shape.Top = CSng(sheet.RowTop(r))
        End Sub

        Public ReadOnly Property Shape As Shape

        Public ReadOnly Property Parent As Object
            Get
                Return New Range(sheet, row, col, row, col)
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return Shape.Visible = MsoTriState.msoTrue
            End Get
            Set(v As Boolean)
                Shape.Visible = If(v, MsoTriState.msoTrue, MsoTriState.msoFalse)
            End Set
        End Property

        ''' <summary>
        ''' The author is the Windows login name in this stub. Excel records the user name set in
        ''' its own options (Application.UserName), which can differ from the login name.
        ''' </summary>
        Public ReadOnly Property Author As String = Environment.UserName

        ''' <summary>Sets the text (all of it, or inserted at Start unless Overwrite) when Text is given; returns the text.</summary>
        Public Function Text(Optional NewText As Object = Nothing, Optional Start As Object = Nothing, Optional Overwrite As Object = Nothing) As String
            If Not IsMissing(NewText) Then
                If IsMissing(Start) Then
                    noteText = CStr(NewText)
                Else
                    Dim at = Math.Min(noteText.Length, CInt(Start) - 1)
                    Dim over = Not IsMissing(Overwrite) AndAlso CBool(Overwrite)
                    noteText = noteText.Substring(0, at) & CStr(NewText) & If(over, noteText.Substring(Math.Min(noteText.Length, at + CStr(NewText).Length)), noteText.Substring(at))
                End If
            End If
            Return noteText
        End Function

        Public Sub Delete()
            sheet.CommentMap.Remove(Key(row, col))
            sheet.ShapeList.Remove(Shape)
        End Sub
    End Class

    Partial Public Class Comments
        Implements IEnumerable

        Private ReadOnly items As List(Of Comment)

        Friend Sub New(items As IEnumerable(Of Comment))
            Me.items = items.ToList()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Integer) As Comment
            Get
                Return items(Index - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    Partial Public Class Hyperlink
        Private ReadOnly sheet As Worksheet

        Friend Sub New(sheet As Worksheet, range As Range, address As String, subAddress As String, screenTip As String, textToDisplay As String)
            Me.sheet = sheet
            Me.Range = range
            Me.Address = address
            Me.SubAddress = subAddress
            Me.ScreenTip = screenTip
            Me.TextToDisplay = textToDisplay
        End Sub

        Public ReadOnly Property Range As Range
        Public Property Address As String
        Public Property SubAddress As String
        Public Property ScreenTip As String
        Public Property TextToDisplay As String

        ''' <summary>msoHyperlinkRange (0): every link here sits on a cell.</summary>
        Public ReadOnly Property Type As Object
            Get
                Return 0
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return If(Address <> "", Address, SubAddress)
            End Get
        End Property

        Public Sub Delete()
            sheet.HyperlinkList.Remove(Me)
        End Sub

        ''' <summary>No browser here: following a link goes nowhere.</summary>
        Public Sub Follow(Optional NewWindow As Object = Nothing, Optional AddHistory As Object = Nothing, Optional ExtraInfo As Object = Nothing,
                          Optional Method As Object = Nothing, Optional HeaderInfo As Object = Nothing)
        End Sub
    End Class

    ''' <summary>The hyperlinks of a sheet, or of those that sit in a range.</summary>
    Partial Public Class Hyperlinks
        Implements IEnumerable

        Private ReadOnly sheet As Worksheet
        Private ReadOnly within As Range

        Friend Sub New(sheet As Worksheet, within As Range)
            Me.sheet = sheet
            Me.within = within
        End Sub

        Private ReadOnly Property Items As List(Of Hyperlink)
            Get
                If within Is Nothing Then Return sheet.HyperlinkList.ToList()
                Return sheet.HyperlinkList.Where(Function(h) within.AreaList.Any(Function(a) a.Contains(h.Range.Row, h.Range.Column))).ToList()
            End Get
        End Property

        ''' <summary>Puts a link on Anchor (replacing one there); the cell shows TextToDisplay, or the address when it is empty.</summary>
        Public Function Add(Anchor As Object, Address As String, Optional SubAddress As Object = Nothing, Optional ScreenTip As Object = Nothing,
                            Optional TextToDisplay As Object = Nothing) As Object
            ' Anchor must be a Range in this stub. A Shape anchor, which Excel accepts, fails here
            ' with an InvalidCastException.
            Dim cell = CType(Anchor, Range)
            sheet.HyperlinkList.RemoveAll(Function(h) h.Range.Row = cell.Row AndAlso h.Range.Column = cell.Column)
            Dim link As New Hyperlink(sheet, New Range(sheet, cell.Row, cell.Column, cell.Row, cell.Column), Address,
                                      If(IsMissing(SubAddress), "", CStr(SubAddress)), If(IsMissing(ScreenTip), "", CStr(ScreenTip)), If(IsMissing(TextToDisplay), Nothing, CStr(TextToDisplay)))
            sheet.HyperlinkList.Add(link)
            If link.TextToDisplay IsNot Nothing Then
                sheet.SetCellInput(cell.Row, cell.Column, link.TextToDisplay)
            ElseIf Not sheet.HasContent(cell.Row, cell.Column) Then
                sheet.SetCellInput(cell.Row, cell.Column, If(Address <> "", Address, link.SubAddress))
            End If
            Return link
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Hyperlink
            Get
                Return Items(CInt(Index) - 1)
            End Get
        End Property

        Public Sub Delete()
            For Each h In Items
                h.Delete()
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function
    End Class

    Partial Public Class Shape
        Private ReadOnly sheet As Worksheet
        Private Shared nextId As Integer
        Friend Owner As Object
        Friend TextSource As Func(Of String)
        Friend TextSink As Action(Of String)
        Friend ReadOnly TextStyle As New Dictionary(Of String, Object)
        Friend PictureFile As String

        Friend Sub New(sheet As Worksheet, type As MsoShapeType)
            Me.sheet = sheet
            Me.Type = type
            nextId += 1
            ID = nextId
            Fill = New FillFormat
            Dim text = ""
            TextSource = Function() text
            TextSink = Sub(t) text = t
        End Sub

        Public ReadOnly Property ID As Integer
        Public ReadOnly Property Type As MsoShapeType
        Public Property Name As String
        Public Property AutoShapeType As MsoAutoShapeType = MsoAutoShapeType.msoShapeRectangle
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
        Public Property Visible As MsoTriState = MsoTriState.msoTrue
        Public Property Placement As XlPlacement = XlPlacement.xlMoveAndSize
        Public Property LockAspectRatio As MsoTriState = MsoTriState.msoTrue
        Public ReadOnly Property Fill As FillFormat

        Public ReadOnly Property Parent As Object
            Get
                Return sheet
            End Get
        End Property

        Public ReadOnly Property TextFrame As TextFrame
            Get
                Return New TextFrame(Me)
            End Get
        End Property

        Public ReadOnly Property TopLeftCell As Range
            Get
                Return sheet.CellAtPoint(Left, Top)
            End Get
        End Property

        Public ReadOnly Property BottomRightCell As Range
            Get
                Return sheet.CellAtPoint(Left + Width, Top + Height)
            End Get
        End Property

        Public Sub [Select](Optional Replace As Object = Nothing)
            sheet.Activate()
            ' Replace is ignored in this stub, so the shape always becomes the whole selection. In
            ' Excel, passing False adds the shape to the shapes already selected.
            sheet.Application.SelectionObject = Me
        End Sub

        Public Sub Delete()
            If TypeOf Owner Is Comment Then CType(Owner, Comment).Delete() : Return
            If TypeOf Owner Is Label Then sheet.LabelList.Remove(CType(Owner, Label))
            If TypeOf Owner Is OLEObject Then sheet.OleList.Remove(CType(Owner, OLEObject))
            sheet.ShapeList.Remove(Me)
        End Sub
    End Class

    Partial Public Class Shapes
        Implements IEnumerable

        Private ReadOnly sheet As Worksheet

        Friend Sub New(sheet As Worksheet)
            Me.sheet = sheet
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return sheet.ShapeList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Shape
            Get
                If TypeOf Index Is String Then
                    Dim found = sheet.ShapeList.FirstOrDefault(Function(s) s.Name = CStr(Index))
                    If found Is Nothing Then Throw New COMException("The item with the specified name wasn't found.")
                    Return found
                End If
                Return sheet.ShapeList(CInt(Index) - 1)
            End Get
        End Property

        ''' <summary>Places a picture file on the sheet (a width or height of -1 keeps 100 points).</summary>
        Public Function AddPicture(Filename As String, LinkToFile As MsoTriState, SaveWithDocument As MsoTriState, Left As Single, Top As Single,
                                   Width As Single, Height As Single) As Shape
            If Not Global.System.IO.File.Exists(Filename) Then Throw New COMException("The specified file wasn't found.")
            ' LinkToFile and SaveWithDocument are ignored in this stub. A width or height of -1
            ' gives 100 points here, while Excel keeps the picture's own size for that side.
            Dim picture As New Shape(sheet, MsoShapeType.msoPicture) With {.Left = Left, .Top = Top,
                .Width = If(Width < 0, 100, Width), .Height = If(Height < 0, 100, Height), .PictureFile = Filename}
            picture.Name = "Picture " & picture.ID
            sheet.ShapeList.Add(picture)
            Return picture
        End Function

        Public Function AddShape(Type As MsoAutoShapeType, Left As Single, Top As Single, Width As Single, Height As Single) As Shape
            Dim s As New Shape(sheet, MsoShapeType.msoAutoShape) With {.AutoShapeType = Type, .Left = Left, .Top = Top, .Width = Width, .Height = Height}
            s.Name = "AutoShape " & s.ID
            sheet.ShapeList.Add(s)
            Return s
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return sheet.ShapeList.ToList().GetEnumerator()
        End Function
    End Class

    Partial Public Class ShapeRange
        Implements IEnumerable

        Private ReadOnly items As List(Of Shape)

        Friend Sub New(items As IEnumerable(Of Shape))
            Me.items = items.ToList()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Shape
            Get
                Return items(CInt(Index) - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    Partial Public Class TextFrame
        Private ReadOnly shape As Shape

        Friend Sub New(shape As Shape)
            Me.shape = shape
        End Sub

        Public Property AutoSize As Boolean
            Get
                Return shape.TextStyle.ContainsKey("AutoSize") AndAlso CBool(shape.TextStyle("AutoSize"))
            End Get
            Set(v As Boolean)
                shape.TextStyle("AutoSize") = v
            End Set
        End Property

        Public Function Characters(Optional Start As Object = Nothing, Optional Length As Object = Nothing) As Characters
            ' Start and Length are ignored in this stub, so the result always covers the whole
            ' text. In Excel they pick out only that span of characters.
            Return New Characters(shape.TextSource, shape.TextSink, shape.TextStyle)
        End Function
    End Class

    Partial Public Class FillFormat
        Public Property Transparency As Single
        Public Property Visible As MsoTriState = MsoTriState.msoTrue
        Friend PictureFile As String

        ''' <summary>Fills the shape with a picture file (kept by name; nothing is drawn).</summary>
        Public Sub UserPicture(PictureFile As String)
            If Not Global.System.IO.File.Exists(PictureFile) Then Throw New COMException("The specified file wasn't found.")
            Me.PictureFile = PictureFile
        End Sub
    End Class

    Partial Public Class Label
        Private ReadOnly sheet As Worksheet
        Friend ReadOnly Shape As Shape

        Friend Sub New(sheet As Worksheet, shape As Shape)
            Me.sheet = sheet
            Me.Shape = shape
        End Sub

        Public Property Caption As String = ""

        Public ReadOnly Property Text As String
            Get
                Return Caption
            End Get
        End Property

        Public ReadOnly Property Left As Double
            Get
                Return Shape.Left
            End Get
        End Property

        Public ReadOnly Property Top As Double
            Get
                Return Shape.Top
            End Get
        End Property

        Public ReadOnly Property TopLeftCell As Range
            Get
                Return Shape.TopLeftCell
            End Get
        End Property

        Public Function Delete() As Object
            Shape.Delete()
            Return True
        End Function
    End Class

    Partial Public Class Labels
        Implements IEnumerable

        Private ReadOnly sheet As Worksheet

        Friend Sub New(sheet As Worksheet)
            Me.sheet = sheet
        End Sub

        Public Function Add(Left As Double, Top As Double, Width As Double, Height As Double) As Label
            Dim s As New Shape(sheet, MsoShapeType.msoFormControl) With {.Left = CSng(Left), .Top = CSng(Top), .Width = CSng(Width), .Height = CSng(Height)}
            s.Name = "Label " & s.ID
            Dim label As New Label(sheet, s)
            s.Owner = label
            sheet.ShapeList.Add(s)
            sheet.LabelList.Add(label)
            Return label
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return sheet.LabelList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Label
            Get
                Return sheet.LabelList(CInt(Index) - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return sheet.LabelList.ToList().GetEnumerator()
        End Function
    End Class

    ''' <summary>The control inside an OLE object (a check box, combo box or text box of the Forms library).</summary>
    Partial Public Class OLEControl
        Public Property Caption As String = ""
        Public Property Value As Object
        Public Property Text As String = ""
    End Class

    Partial Public Class OLEObject
        Friend ReadOnly Shape As Shape

        Friend Sub New(shape As Shape, progId As String)
            Me.Shape = shape
            Me.progID = progId
        End Sub

        Public ReadOnly Property progID As String
        ''' <summary>
        ''' Every OLE object here holds the same plain OLEControl, whatever its progID. In Excel,
        ''' Object returns the control of the given class, with that class's own members.
        ''' </summary>
        Public ReadOnly Property [Object] As Object = New OLEControl()

        Public ReadOnly Property Name As String
            Get
                Return Shape.Name
            End Get
        End Property

        Public ReadOnly Property Left As Double
            Get
                Return Shape.Left
            End Get
        End Property

        Public ReadOnly Property Top As Double
            Get
                Return Shape.Top
            End Get
        End Property

        Public ReadOnly Property TopLeftCell As Range
            Get
                Return Shape.TopLeftCell
            End Get
        End Property

        Public Function Delete() As Object
            Shape.Delete()
            Return True
        End Function
    End Class

    Partial Public Class OLEObjects
        Implements IEnumerable

        Private ReadOnly sheet As Worksheet

        Friend Sub New(sheet As Worksheet)
            Me.sheet = sheet
        End Sub

        Public Function Add(Optional ClassType As Object = Nothing, Optional Filename As Object = Nothing, Optional Link As Object = Nothing,
                            Optional DisplayAsIcon As Object = Nothing, Optional IconFileName As Object = Nothing, Optional IconIndex As Object = Nothing,
                            Optional IconLabel As Object = Nothing, Optional Left As Object = Nothing, Optional Top As Object = Nothing,
                            Optional Width As Object = Nothing, Optional Height As Object = Nothing) As OLEObject
            ' Filename, Link, DisplayAsIcon and the icon arguments are ignored in this stub, so no
            ' file is embedded or linked as Excel would do with them.
            Dim s As New Shape(sheet, MsoShapeType.msoOLEControlObject) With {
                .Left = If(IsMissing(Left), 0, CSng(Left)), .Top = If(IsMissing(Top), 0, CSng(Top)),
                .Width = If(IsMissing(Width), 72, CSng(Width)), .Height = If(IsMissing(Height), 18, CSng(Height))}
            Dim kind = If(IsMissing(ClassType), "", CStr(ClassType))
            s.Name = kind.Split("."c).ElementAtOrDefault(1) & s.ID
            Dim ole As New OLEObject(s, kind)
            s.Owner = ole
            sheet.ShapeList.Add(s)
            sheet.OleList.Add(ole)
            Return ole
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return sheet.OleList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As OLEObject
            Get
                ' A name that is not found throws InvalidOperationException from First in this
                ' stub, unlike Excel, which raises a COM error.
                If TypeOf Index Is String Then Return sheet.OleList.First(Function(o) o.Name = CStr(Index))
                Return sheet.OleList(CInt(Index) - 1)
            End Get
        End Property

        Public Function Delete() As Object
            For Each o In sheet.OleList.ToList()
                o.Delete()
            Next
            Return True
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return sheet.OleList.ToList().GetEnumerator()
        End Function
    End Class

    Partial Public Class HPageBreak
        Private ReadOnly sheet As Worksheet

        Friend Sub New(sheet As Worksheet, location As Range)
            Me.sheet = sheet
            Me.Location = location
        End Sub

        Public ReadOnly Property Location As Range
        ''' <summary>
        ''' Only manual breaks are held in this stub, so Type is fixed. Excel's HPageBreaks also
        ''' lists the automatic breaks it works out, with Type xlPageBreakAutomatic.
        ''' </summary>
        Public ReadOnly Property Type As Object = XlPageBreak.xlPageBreakManual

        Public Sub Delete()
            sheet.PageBreakList.Remove(Me)
        End Sub
    End Class

    Partial Public Class HPageBreaks
        Implements IEnumerable

        Private ReadOnly sheet As Worksheet

        Friend Sub New(sheet As Worksheet)
            Me.sheet = sheet
        End Sub

        ''' <summary>A manual page break above the row of Before.</summary>
        Public Function Add(Before As Object) As HPageBreak
            Dim row = CType(Before, Range).Row
            Dim existing = sheet.PageBreakList.FirstOrDefault(Function(b) b.Location.Row = row)
            If existing IsNot Nothing Then Return existing
            Dim brk As New HPageBreak(sheet, New Range(sheet, row, 1, row, 1))
            sheet.PageBreakList.Add(brk)
            sheet.PageBreakList.Sort(Function(a, b) a.Location.Row.CompareTo(b.Location.Row))
            Return brk
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return sheet.PageBreakList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Integer) As HPageBreak
            Get
                Return sheet.PageBreakList(Index - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return sheet.PageBreakList.ToList().GetEnumerator()
        End Function
    End Class

    ''' <summary>Print settings, kept as set; nothing is printed.</summary>
    Partial Public Class PageSetup
        Public Property BlackAndWhite As Boolean
        Public Property TopMargin As Double = 54
        Public Property BottomMargin As Double = 54
        Public Property LeftMargin As Double = 50.4
        Public Property RightMargin As Double = 50.4
        Public Property HeaderMargin As Double = 21.6
        Public Property FooterMargin As Double = 21.6
        Public Property LeftHeader As String = ""
        Public Property CenterHeader As String = ""
        Public Property RightHeader As String = ""
        Public Property LeftFooter As String = ""
        Public Property CenterFooter As String = ""
        Public Property RightFooter As String = ""
        Public Property CenterHorizontally As Boolean
        Public Property CenterVertically As Boolean
        Public Property FitToPagesTall As Object = 1
        Public Property FitToPagesWide As Object = 1
        Public Property Orientation As XlPageOrientation = XlPageOrientation.xlPortrait
        Public Property PaperSize As Object = 9
        Public Property PrintArea As String = ""
        Public Property PrintGridlines As Boolean
        Public Property PrintHeadings As Boolean
        Public Property PrintTitleRows As String = ""
        Public Property PrintTitleColumns As String = ""
        Public Property Zoom As Object = 100
    End Class

    Partial Public Class Protection
        Public Property AllowFormattingCells As Boolean
        Public Property AllowFormattingColumns As Boolean
        Public Property AllowFormattingRows As Boolean
        Public Property AllowInsertingColumns As Boolean
        Public Property AllowInsertingRows As Boolean
        Public Property AllowDeletingColumns As Boolean
        Public Property AllowDeletingRows As Boolean
        Public Property AllowSorting As Boolean
        Public Property AllowFiltering As Boolean
    End Class

    Partial Public Class SortField
        Public Property Key As Range
        Public Property Order As XlSortOrder = XlSortOrder.xlAscending
    End Class

    Partial Public Class SortFields
        Implements IEnumerable

        Friend ReadOnly Items As New List(Of SortField)

        Public Function Add(Key As Range, Optional SortOn As Object = Nothing, Optional Order As Object = Nothing,
                            Optional CustomOrder As Object = Nothing, Optional DataOption As Object = Nothing) As Object
            ' SortOn, CustomOrder and DataOption are ignored in this stub, so every field sorts on
            ' cell values in plain ascending or descending order. Excel can also sort on colours
            ' or icons, follow a custom list, or treat text as numbers.
            Dim field As New SortField With {.Key = Key, .Order = If(IsMissing(Order), XlSortOrder.xlAscending, CType(CInt(Order), XlSortOrder))}
            Items.Add(field)
            Return field
        End Function

        Public Sub Clear()
            Items.Clear()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function
    End Class

    ''' <summary>A sheet's sort: SetRange, SortFields and Header, then Apply reorders the range's rows.</summary>
    Partial Public Class Sort
        Private ReadOnly sheet As Worksheet
        Private target As Range

        Friend Sub New(sheet As Worksheet)
            Me.sheet = sheet
        End Sub

        Public ReadOnly Property SortFields As New SortFields
        Public Property Header As XlYesNoGuess = XlYesNoGuess.xlNo
        Public Property MatchCase As Boolean

        Public Sub SetRange(Rng As Range)
            target = Rng
        End Sub

        Public Sub Apply()
            If target Is Nothing Then Throw New COMException("The sort reference is not valid.")
            Dim a = target.First
            Dim used = sheet.UsedArea()
            ' Only xlYes skips the first row in this stub, so xlGuess sorts that row with the
            ' rest. Excel instead guesses whether the first row is a header.
            Dim first = a.R1 + If(Header = XlYesNoGuess.xlYes, 1, 0)
            Dim last = Math.Min(a.R2, used.R2)
            If last <= first Then Return
            Dim rows = Enumerable.Range(first, last - first + 1).Select(
                Function(r) Enumerable.Range(a.C1, a.Cols).Select(Function(c) sheet.GetCell(r, c)).ToArray()).ToList()
            Dim comparison = Function(x As CellData(), y As CellData()) As Integer
                                 For Each f In SortFields.Items
                                     Dim i = f.Key.Column - a.C1
                                     Dim cmp = CompareCells(If(x(i) Is Nothing, Nothing, x(i).Value), If(y(i) Is Nothing, Nothing, y(i).Value), f.Order = XlSortOrder.xlDescending)
                                     If cmp <> 0 Then Return cmp
                                 Next
                                 Return 0
                             End Function
            ' A stable sort, as Excel's is.
            Dim order = rows.Select(Function(r, i) (r, i)).ToList()
            order.Sort(Function(p, q)
                           Dim cmp = comparison(p.r, q.r)
                           Return If(cmp <> 0, cmp, p.i.CompareTo(q.i))
                       End Function)
            For n = 0 To order.Count - 1
                For j = 0 To a.Cols - 1
                    Dim cell = order(n).r(j)
                    Dim k = Key(first + n, a.C1 + j)
                    If cell Is Nothing Then sheet.Store.Remove(k) Else sheet.Store(k) = cell
                Next
            Next
            sheet.Changed()
        End Sub

        ''' <summary>Numbers, then text, then logical values; empty cells last in either order.</summary>
        Private Function CompareCells(x As Object, y As Object, descending As Boolean) As Integer
            If x Is Nothing OrElse y Is Nothing Then Return If(x Is Nothing, If(y Is Nothing, 0, 1), -1)
            Dim rank = Function(v As Object) If(TypeOf v Is Double OrElse TypeOf v Is Date, 0, If(TypeOf v Is Boolean, 2, 1))
            Dim cmp = rank(x).CompareTo(rank(y))
            If cmp = 0 Then
                Select Case rank(x)
                    Case 0 : cmp = Convert.ToDouble(x).CompareTo(Convert.ToDouble(y))
                    Case 2 : cmp = CBool(x).CompareTo(CBool(y))
                    Case Else : cmp = String.Compare(CStr(x), CStr(y), If(MatchCase, StringComparison.CurrentCulture, StringComparison.CurrentCultureIgnoreCase))
                End Select
            End If
            Return If(descending, -cmp, cmp)
        End Function
    End Class

End Namespace
