' Stand-in for Excel's interop library, written for this project (the host program can't be had):
' the application object, its settings and events; nothing is drawn or calculated, and the only
' window it shows is InputBox's small box.
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports Microsoft.Office.Core
Imports Forms = System.Windows.Forms

Namespace Microsoft.Office.Interop.Excel

    Public Interface _Application
        ReadOnly Property Hwnd As Integer
    End Interface

    Partial Public Class Application
        Implements _Application

        Public Event NewWorkbook(Wb As Workbook)
        Public Event WorkbookOpen(Wb As Workbook)
        Public Event WorkbookActivate(Wb As Workbook)
        Public Event WorkbookDeactivate(Wb As Workbook)
        Public Event WorkbookNewSheet(Wb As Workbook, Sh As Object)
        Public Event WorkbookBeforeSave(Wb As Workbook, SaveAsUI As Boolean, ByRef Cancel As Boolean)
        Public Event WorkbookBeforeClose(Wb As Workbook, ByRef Cancel As Boolean)
        Public Event SheetActivate(Sh As Object)
        Public Event SheetSelectionChange(Sh As Object, Target As Range)
        Public Event WindowActivate(Wb As Workbook, Wn As Window)

        Friend ActiveWorkbookObject As Workbook
        ''' <summary>What Select chose when it is no range (a shape); Nothing means the active sheet's selection.</summary>
        Friend SelectionObject As Object
        Friend Clipboard As Range
        Friend ClipboardCut As Boolean
        Friend ReadOnly LastFind As New FindState(Me)
        Private ReadOnly fileDialogs As New Dictionary(Of MsoFileDialogType, FileDialog)

        Public Sub New()
            Workbooks = New Workbooks(Me)
        End Sub

        Public ReadOnly Property Workbooks As Workbooks
        Public ReadOnly Property CommandBars As New CommandBars
        Public ReadOnly Property WorksheetFunction As New WorksheetFunction
        Public ReadOnly Property FindFormat As New CellFormat
        Public ReadOnly Property Dialogs As New Dialogs
        Public ReadOnly Property Name As String = "Microsoft Excel"
        ''' <summary>
        ''' Fixed here, while Excel reports the version actually running.
        ''' </summary>
        Public ReadOnly Property Version As String = "16.0"
        ''' <summary>
        ''' Nothing sets this, so it stays 0; Excel gives its main window's handle.
        ''' </summary>
        Public ReadOnly Property Hwnd As Integer Implements _Application.Hwnd
        Public Property Caption As String = "Excel"
        Public Property WindowState As XlWindowState = XlWindowState.xlMaximized
        Public Property ScreenUpdating As Boolean = True
        Public Property DisplayAlerts As Boolean = True
        Public Property EnableEvents As Boolean = True
        Public Property AskToUpdateLinks As Boolean = True
        Public Property Visible As Boolean = True
        Public Property SheetsInNewWorkbook As Integer = 1
        Public Property Calculation As XlCalculation = XlCalculation.xlCalculationAutomatic
        Public Property Cursor As XlMousePointer = XlMousePointer.xlDefault
        Public Property StatusBar As Object = False

        ''' <summary>Answers that InputBox gives in turn, put here by whoever drives the stand-in (a test); when
        ''' none is left InputBox shows its box.</summary>
        Public ReadOnly Property InputBoxAnswers As New Queue(Of Object)

        ''' <summary>The stand-in's own notice (Excel has no such event): a sheet's cells were written, by
        ''' anyone and whatever EnableEvents says. The host redraws its grid on it.</summary>
        Public Event CellsChanged(Sh As Worksheet)

        Private copyMode As XlCutCopyMode

        Public Property CutCopyMode As XlCutCopyMode
            Get
                Return copyMode
            End Get
            Set(value As XlCutCopyMode)
                copyMode = value
                If value = 0 Then Clipboard = Nothing
            End Set
        End Property

        Public ReadOnly Property ActiveWorkbook As Workbook
            Get
                Return ActiveWorkbookObject
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Object
            Get
                Return If(ActiveWorkbookObject Is Nothing, Nothing, ActiveWorkbookObject.ActiveSheetObject)
            End Get
        End Property

        Private ReadOnly Property Sheet As Worksheet
            Get
                Dim s = TryCast(ActiveSheet, Worksheet)
                If s Is Nothing Then Throw New COMException("No sheet is active.")
                Return s
            End Get
        End Property

        Public ReadOnly Property ActiveCell As Range
            Get
                Dim s = TryCast(ActiveSheet, Worksheet)
                Return If(s Is Nothing, Nothing, s.ActiveCell)
            End Get
        End Property

        Public ReadOnly Property Selection As Object
            Get
                If SelectionObject IsNot Nothing Then Return SelectionObject
                Dim s = TryCast(ActiveSheet, Worksheet)
                Return If(s Is Nothing, Nothing, s.Selection)
            End Get
        End Property

        Public ReadOnly Property ActiveWindow As Window
            Get
                Return If(ActiveWorkbookObject Is Nothing, Nothing, ActiveWorkbookObject.Window)
            End Get
        End Property

        Public ReadOnly Property Windows As Windows
            Get
                Return New Windows(Workbooks.List.Select(Function(b) b.Window))
            End Get
        End Property

        Public ReadOnly Property Sheets As Sheets
            Get
                Return If(ActiveWorkbookObject Is Nothing, Nothing, ActiveWorkbookObject.Sheets)
            End Get
        End Property

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return Sheets
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return Sheet.Cells
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return Sheet.Rows
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return Sheet.Columns
            End Get
        End Property

        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Get
                Dim first = TryCast(Cell1, Range)
                If first IsNot Nothing Then Return first.Sheet.Range(Cell1, Cell2)
                Return Sheet.Range(Cell1, Cell2)
            End Get
        End Property

        ''' <summary>The same dialog object for each type, which keeps its settings and last choice, as Excel's does.</summary>
        Public ReadOnly Property FileDialog(fileDialogType As MsoFileDialogType) As FileDialog
            Get
                If Not fileDialogs.ContainsKey(fileDialogType) Then fileDialogs(fileDialogType) = New FileDialog(fileDialogType)
                Return fileDialogs(fileDialogType)
            End Get
        End Property

        ''' <summary>The cells common to all the ranges, or Nothing.</summary>
        Public Function Intersect(Arg1 As Range, Arg2 As Range, ParamArray more As Object()) As Range
            Dim result = Arg1
            For Each other In {CObj(Arg2)}.Concat(more).Where(Function(o) Not IsMissing(o)).Cast(Of Range)()
                If result Is Nothing Then Return Nothing
                If other.Sheet IsNot result.Sheet Then Throw New COMException("Method 'Intersect' of object '_Application' failed")
                Dim parts = result.AreaList.SelectMany(Function(a) other.AreaList.Where(Function(b) a.Intersects(b)).Select(Function(b) a.Intersect(b))).ToList()
                result = If(parts.Count = 0, Nothing, New Range(result.Sheet, parts))
            Next
            Return result
        End Function

        ''' <summary>All the ranges' areas together (on one sheet).</summary>
        Public Function Union(Arg1 As Range, Arg2 As Range, ParamArray more As Object()) As Range
            Dim all = {Arg1, Arg2}.Concat(more.Where(Function(o) Not IsMissing(o)).Cast(Of Range)()).ToList()
            If all.Any(Function(r) r.Sheet IsNot Arg1.Sheet) Then Throw New COMException("Method 'Union' of object '_Application' failed")
            Return New Range(Arg1.Sheet, all.SelectMany(Function(r) r.AreaList))
        End Function

        Public Function InputBox(Prompt As String, Optional Title As Object = Nothing, Optional [Default] As Object = Nothing, Optional Left As Object = Nothing,
                                 Optional Top As Object = Nothing, Optional HelpFile As Object = Nothing, Optional HelpContextID As Object = Nothing,
                                 Optional Type As Object = Nothing) As Object
            If InputBoxAnswers.Count > 0 Then Return InputBoxAnswers.Dequeue()
            ' Only the 8 and 1 bits of Type are read: Excel's formula (0), logical (4), error (16)
            ' and array (64) kinds get the typed text back here, and Left, Top and the help
            ' arguments are ignored.
            Dim kind = If(IsMissing(Type), 2, CInt(Type))
            Dim text = If(IsMissing([Default]), "", CStr([Default]))
            Do
                text = InputBoxWindow.Ask(Prompt, If(IsMissing(Title), "Input", CStr(Title)), text)
                If text Is Nothing Then Return False
                ' Type 8 answers the range the typed address names (B2, $B$2:$C$5, Sheet1!B2:C5), Type 1 a
                ' number, any other the text; what doesn't read as that asks again, as Excel does.
                Try
                    If (kind And 8) <> 0 Then Return Range(text.Trim().TrimStart("="c))
                    If (kind And 1) <> 0 Then Return CDbl(text)
                    Return text
                Catch ex As Exception
                    Forms.MessageBox.Show(If((kind And 8) <> 0, "The reference isn't valid.", "The number isn't valid."), Name)
                End Try
            Loop
        End Function

        Public Function InchesToPoints(Inches As Double) As Double
            Return Inches * 72
        End Function

        ''' <summary>Rewrites the A1 references in Formula with the $ signs ToAbsolute asks for
        ''' (1 absolute, 2 absolute row, 3 absolute column, 4 relative).</summary>
        Public Function ConvertFormula(Formula As Object, FromReferenceStyle As XlReferenceStyle, Optional ToReferenceStyle As Object = Nothing,
                                       Optional ToAbsolute As Object = Nothing, Optional RelativeTo As Object = Nothing) As Object
            ' Only the $ signs change here: FromReferenceStyle, ToReferenceStyle and RelativeTo
            ' are ignored, so nothing is converted between A1 and R1C1 as Excel does, and with
            ' ToAbsolute omitted the formula comes back unchanged even when another style was
            ' asked for.
            If IsMissing(ToAbsolute) Then Return Formula
            Dim mode = CInt(ToAbsolute)
            Return Regex.Replace(CStr(Formula), "(?<![A-Za-z0-9_""'])\$?([A-Za-z]{1,3})\$?([0-9]+)(?![0-9A-Za-z_(])",
                                 Function(m) If(mode = 1 OrElse mode = 3, "$", "") & m.Groups(1).Value & If(mode = 1 OrElse mode = 2, "$", "") & m.Groups(2).Value)
        End Function

        ''' <summary>Macros don't exist here: nothing runs.</summary>
        Public Function Run(Optional Macro As Object = Nothing, <[ParamArray]> Optional args As Object() = Nothing) As Object
            Return Nothing
        End Function

        ''' <summary>No keyboard here: the keys go nowhere.</summary>
        Public Sub SendKeys(Keys As Object, Optional Wait As Object = Nothing)
        End Sub

        Public Function Wait(Time As Object) As Boolean
            Dim until = CDate(Time)
            ' Waits at most five seconds however far off Time is, while Excel waits until that
            ' time.
            If until > Date.Now Then Threading.Thread.Sleep(CInt(Math.Min(5000, (until - Date.Now).TotalMilliseconds)))
            Return True
        End Function

        ''' <summary>Formulas are not evaluated in this stand-in, so there is nothing to recalculate.</summary>
        Public Sub Calculate()
        End Sub

        Public Sub Quit()
            ' Each workbook is closed unsaved with no prompt, whatever DisplayAlerts says, and the
            ' program goes on running; Excel's Quit asks about unsaved changes when alerts are on
            ' and then ends.
            For Each book In Workbooks.List.ToList()
                book.Close(False)
            Next
        End Sub

        ' ---- events, raised as the things happen (not while EnableEvents is False) ----

        Friend Sub OnNewWorkbook(wb As Workbook)
            If EnableEvents Then RaiseEvent NewWorkbook(wb)
        End Sub

        Friend Sub OnWorkbookOpen(wb As Workbook)
            If EnableEvents Then RaiseEvent WorkbookOpen(wb)
        End Sub

        Friend Sub OnWorkbookActivate(wb As Workbook)
            If Not EnableEvents Then Return
            RaiseEvent WorkbookActivate(wb)
            RaiseEvent WindowActivate(wb, wb.Window)
        End Sub

        Friend Sub OnWorkbookNewSheet(wb As Workbook, sh As Object)
            If EnableEvents Then RaiseEvent WorkbookNewSheet(wb, sh)
        End Sub

        Friend Sub OnWorkbookBeforeSave(wb As Workbook, saveAsUI As Boolean, ByRef cancel As Boolean)
            If EnableEvents Then RaiseEvent WorkbookBeforeSave(wb, saveAsUI, cancel)
        End Sub

        Friend Sub OnWorkbookBeforeClose(wb As Workbook, ByRef cancel As Boolean)
            If EnableEvents Then RaiseEvent WorkbookBeforeClose(wb, cancel)
        End Sub

        Friend Sub OnSheetActivate(sh As Object)
            If EnableEvents Then RaiseEvent SheetActivate(sh)
        End Sub

        Friend Sub OnSheetSelectionChange(sh As Object, target As Range)
            If EnableEvents Then RaiseEvent SheetSelectionChange(sh, target)
        End Sub

        Friend Sub OnCellsChanged(sh As Worksheet)
            RaiseEvent CellsChanged(sh)
        End Sub
    End Class

    ''' <summary>InputBox's box: the prompt, a text box holding the default, OK and Cancel.</summary>
    Friend Module InputBoxWindow
        ''' <summary>What was typed, or Nothing when the box was cancelled.</summary>
        Public Function Ask(prompt As String, title As String, text As String) As String
            Using box As New Forms.Form With {.Text = title, .FormBorderStyle = Forms.FormBorderStyle.FixedDialog, .MinimizeBox = False,
                                              .MaximizeBox = False, .ShowInTaskbar = False, .StartPosition = Forms.FormStartPosition.CenterScreen,
                                              .ClientSize = New Drawing.Size(360, 130)}
                Dim ok As New Forms.Button With {.Text = "OK", .DialogResult = Forms.DialogResult.OK, .Bounds = New Drawing.Rectangle(190, 95, 75, 25)}
                Dim cancel As New Forms.Button With {.Text = "Cancel", .DialogResult = Forms.DialogResult.Cancel, .Bounds = New Drawing.Rectangle(275, 95, 75, 25)}
                Dim entry As New Forms.TextBox With {.Text = text, .Bounds = New Drawing.Rectangle(10, 62, 340, 22)}
                box.Controls.AddRange({New Forms.Label With {.Text = prompt, .Bounds = New Drawing.Rectangle(10, 10, 340, 48)}, entry, ok, cancel})
                box.AcceptButton = ok
                box.CancelButton = cancel
                box.ActiveControl = entry
                Return If(box.ShowDialog() = Forms.DialogResult.OK, entry.Text, Nothing)
            End Using
        End Function
    End Module

    ''' <summary>The last Find's settings, which FindNext repeats (Excel keeps them application-wide).</summary>
    Friend Class FindState
        Private ReadOnly app As Application
        Public What As String = ""
        Public LookIn As Integer = XlFindLookIn.xlFormulas
        Public LookAt As Integer = XlLookAt.xlPart
        Public ByColumns As Boolean
        Public MatchCase As Boolean
        Public SearchFormat As Boolean
        Public Backward As Boolean

        Public Sub New(app As Application)
            Me.app = app
        End Sub

        Public Function Matches(sheet As Worksheet, r As Integer, c As Integer) As Boolean
            If SearchFormat AndAlso app.FindFormat.MergeCells IsNot Nothing AndAlso CBool(app.FindFormat.MergeCells) <> sheet.MergedAt(r, c).HasValue Then Return False
            If What = "" Then Return True
            Dim cell = sheet.GetCell(r, c)
            If cell Is Nothing Then Return False
            Dim text As String
            Select Case LookIn
                Case XlFindLookIn.xlValues : text = FormatValue(cell.Value, CStr(sheet.CellStyle(r, c, "NumberFormat")))
                Case XlFindLookIn.xlComments
                    Dim note As Comment = Nothing
                    text = If(sheet.CommentMap.TryGetValue(Key(r, c), note), note.Text(), "")
                Case Else : text = If(cell.Formula, GeneralText(cell.Value))
            End Select
            Dim cmp = If(MatchCase, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            If What.Contains("*") OrElse What.Contains("?") Then
                Dim pattern = If(LookAt = XlLookAt.xlWhole, What, "*" & What & "*")
                ' Wildcards go through Visual Basic's Like, where # matches any digit, [ ] a set
                ' of characters, and ~ escapes nothing; in Excel's Find only * and ? are wildcards
                ' and ~ escapes them.
                Return If(MatchCase, text Like pattern, text.ToUpperInvariant() Like pattern.ToUpperInvariant())
            End If
            Return If(LookAt = XlLookAt.xlWhole, String.Equals(text, What, cmp), text.IndexOf(What, cmp) >= 0)
        End Function
    End Class

    ''' <summary>The format Find looks for when SearchFormat is True (FindFormat).</summary>
    Partial Public Class CellFormat
        ''' <summary>
        ''' Only MergeCells is held here; Excel's CellFormat also carries font, fill, borders,
        ''' alignment, number format and more, all of which Find matches when SearchFormat is True.
        ''' </summary>
        Public Property MergeCells As Object

        Public Sub Clear()
            MergeCells = Nothing
        End Sub
    End Class

    Partial Public Class Window
        Private ReadOnly book As Workbook

        Friend Sub New(book As Workbook)
            Me.book = book
        End Sub

        Public ReadOnly Property Application As Application
            Get
                Return book.Application
            End Get
        End Property

        Public Property Caption As Object
        Public Property DisplayFormulas As Boolean
        Public Property DisplayGridlines As Boolean = True
        Public Property DisplayHorizontalScrollBar As Boolean = True
        Public Property DisplayVerticalScrollBar As Boolean = True
        Public Property DisplayWorkbookTabs As Boolean = True
        Public Property DisplayZeros As Boolean = True
        Public Property FreezePanes As Boolean
        Public Property SplitRow As Integer
        Public Property SplitColumn As Integer
        Public Property ScrollRow As Integer = 1
        Public Property ScrollColumn As Integer = 1
        Public Property View As XlWindowView = XlWindowView.xlNormalView
        Public Property WindowState As XlWindowState = XlWindowState.xlMaximized
        Public Property Left As Double
        Public Property Top As Double
        Public Property Width As Double = 1000
        Public Property Height As Double = 600
        Public Property Zoom As Object = 100
        Public ReadOnly Property Hwnd As Integer
        ''' <summary>
        ''' These stay 600 and 1000 whatever Width, Height or Zoom are set to, while Excel's follow
        ''' the window's real size.
        ''' </summary>
        Public ReadOnly Property UsableHeight As Double = 600
        Public ReadOnly Property UsableWidth As Double = 1000

        Public ReadOnly Property SelectedSheets As Sheets
            Get
                ' Always the active sheet alone; Excel lists every sheet selected in the window.
                Return New Sheets(book, New List(Of Worksheet) From {book.ActiveSheetObject})
            End Get
        End Property

        ''' <summary>The cell under a point of the window (in points, the window's corner being the top-left
        ''' of row ScrollRow); Nothing outside the sheet.</summary>
        Public Function RangeFromPoint(x As Integer, y As Integer) As Object
            Dim sheet = book.ActiveSheetObject
            If sheet Is Nothing OrElse x < 0 OrElse y < 0 Then Return Nothing
            ' Excel takes x and y as screen pixels; here they are points from the window's own
            ' corner, offset by the left of column ScrollColumn and the top of row ScrollRow, and
            ' frozen or split panes are not taken into account.
            Return sheet.CellAtPoint(x + sheet.ColumnLeft(ScrollColumn), y + sheet.RowTop(ScrollRow))
        End Function

        Public Sub Activate()
            book.Activate()
        End Sub
    End Class

    Partial Public Class Windows
        Implements IEnumerable

        Private ReadOnly items As List(Of Window)

        Friend Sub New(items As IEnumerable(Of Window))
            Me.items = items.ToList()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Window
            Get
                ' Only a number is taken; Excel's Windows also accepts a window caption, which
                ' fails here in CInt.
                Return items(CInt(Index) - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    ''' <summary>Built-in dialogs: none is shown, Show answers False (cancelled).</summary>
    Partial Public Class Dialogs
        Default Public ReadOnly Property Item(Index As XlBuiltInDialog) As Dialog
            Get
                Return New Dialog
            End Get
        End Property
    End Class

    Partial Public Class Dialog
        Public Function Show(<[ParamArray]> Optional args As Object() = Nothing) As Boolean
            Return False
        End Function
    End Class

    Partial Public Class AddIn
        Public Property Name As String
        Public Property FullName As String
        Public Property IsOpen As Boolean
        Public Property Installed As Boolean
    End Class

End Namespace
