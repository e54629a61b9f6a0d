' Stand-in for Excel's interop library, written for this project (the host program can't be had):
' workbooks held in memory; Open and SaveAs read and write real .xlsx/.xls files (through NPOI) and .csv text.
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>
    ''' Workbooks are held in memory: Workbooks.List holds the open workbooks and each workbook's
    ''' SheetList holds its sheets. Sheets wraps that same list, so adding or deleting sheets
    ''' through it changes the workbook. Adding, opening, activating, saving and closing each call
    ''' the Application's On… hook, and activation also clears the application's selection.
    ''' </summary>
    Public Interface _Workbook
        Sub Activate()
        Sub Close(Optional SaveChanges As Object = Nothing, Optional Filename As Object = Nothing, Optional RouteWorkbook As Object = Nothing)
        Sub SaveAs(Optional Filename As Object = Nothing, Optional FileFormat As Object = Nothing, Optional Password As Object = Nothing,
                   Optional WriteResPassword As Object = Nothing, Optional ReadOnlyRecommended As Object = Nothing, Optional CreateBackup As Object = Nothing)
        ReadOnly Property Sheets As Sheets
    End Interface

    Partial Public Class Workbooks
        Implements IEnumerable

        Private ReadOnly app As Application
        Friend ReadOnly List As New List(Of Workbook)
        Private counter As Integer

        Friend Sub New(app As Application)
            Me.app = app
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Workbook
            Get
                If TypeOf Index Is String Then
                    Dim found = List.FirstOrDefault(Function(b) String.Equals(b.Name, CStr(Index), StringComparison.OrdinalIgnoreCase) OrElse
                                                               String.Equals(Path.GetFileNameWithoutExtension(b.Name), CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If found Is Nothing Then Throw New COMException("Subscript out of range")
                    Return found
                End If
                ' A number outside the list raises the list's ArgumentOutOfRangeException here,
                ' where Excel raises a COM "Subscript out of range" error, as the string branch
                ' above does.
                Return List(CInt(Index) - 1)
            End Get
        End Property

        Friend Function CreateEmpty() As Workbook
            counter += 1
            Dim book As New Workbook(app, "Book" & counter)
            List.Add(book)
            Return book
        End Function

        ''' <summary>A new workbook with app.SheetsInNewWorkbook sheets (Sheet1, ...), made active.</summary>
        Public Function Add(Optional Template As Object = Nothing) As Workbook
            ' Template is ignored here, so the new workbook always gets plain worksheets, where
            ' Excel would base it on the given template file or sheet type.
            Dim book = CreateEmpty()
            For i = 1 To Math.Max(1, app.SheetsInNewWorkbook)
                book.SheetList.Add(New Worksheet(book, book.UniqueSheetName("Sheet")))
            Next
            book.Saved = True
            app.OnNewWorkbook(book)
            book.Activate()
            Return book
        End Function

        ''' <summary>Opens an .xlsx, .xls or .csv file (a workbook already open under that name is returned as it is).</summary>
        Public Function Open(Filename As String, Optional UpdateLinks As Object = Nothing, Optional [ReadOnly] As Object = Nothing,
                             Optional Format As Object = Nothing, Optional Password As Object = Nothing, Optional WriteResPassword As Object = Nothing,
                             Optional IgnoreReadOnlyRecommended As Object = Nothing, Optional Origin As Object = Nothing, Optional Delimiter As Object = Nothing,
                             Optional Editable As Object = Nothing, Optional Notify As Object = Nothing, Optional Converter As Object = Nothing,
                             Optional AddToMru As Object = Nothing, Optional Local As Object = Nothing, Optional CorruptLoad As Object = Nothing) As Workbook
            ' Only Filename is used here; ReadOnly, Password, Delimiter and the other options that
            ' Excel honours have no effect.
            Dim full = System.IO.Path.GetFullPath(Filename)
            Dim existing = List.FirstOrDefault(Function(b) String.Equals(b.FullName, full, StringComparison.OrdinalIgnoreCase))
            If existing IsNot Nothing Then existing.Activate() : Return existing
            If Not File.Exists(full) Then Throw New COMException("'" & Filename & "' could not be found.")
            Dim book As New Workbook(app, System.IO.Path.GetFileName(full)) With {.FullPath = full}
            WorkbookFile.Load(book, full)
            book.Saved = True
            List.Add(book)
            app.OnWorkbookOpen(book)
            book.Activate()
            Return book
        End Function

        Public Sub Close()
            For Each book In List.ToList()
                book.Close()
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.ToList().GetEnumerator()
        End Function
    End Class

    Partial Public Class Workbook
        Implements _Workbook

        Friend ReadOnly Application As Application
        Friend ReadOnly SheetList As New List(Of Worksheet)
        Friend FullPath As String
        Friend ActiveSheetObject As Worksheet
        Private ReadOnly bookName As String
        Private sheetCounter As Integer
        Private ReadOnly palette As New Dictionary(Of Integer, Object)
        Friend ReadOnly Window As Window

        Friend Sub New(app As Application, name As String)
            Application = app
            bookName = name
            Window = New Window(Me)
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return If(FullPath Is Nothing, bookName, System.IO.Path.GetFileName(FullPath))
            End Get
        End Property

        Public ReadOnly Property FullName As String
            Get
                Return If(FullPath, bookName)
            End Get
        End Property

        Public ReadOnly Property Path As String
            Get
                Return If(FullPath Is Nothing, "", System.IO.Path.GetDirectoryName(FullPath))
            End Get
        End Property

        Public Property Saved As Boolean
        Public Property CheckCompatibility As Object = True
        ''' <summary>
        ''' Never set, so this is always False here, even for a file whose structure Excel would
        ''' report as protected.
        ''' </summary>
        Public ReadOnly Property ProtectStructure As Boolean
        Public ReadOnly Property CustomDocumentProperties As Object = New DocumentProperties()
        Public ReadOnly Property Styles As New Styles

        ''' <summary>The VBA project; macros don't exist here.</summary>
        Public ReadOnly Property VBProject As Object
            Get
                Return Nothing
            End Get
        End Property

        Public Property Colors(Optional Index As Object = Nothing) As Object
            Get
                Dim v As Object = Nothing
                ' An index that was never set gives Nothing here, while Excel returns that entry
                ' of its default palette.
                palette.TryGetValue(CInt(Index), v)
                Return v
            End Get
            Set(value As Object)
                palette(CInt(Index)) = value
            End Set
        End Property

        Public ReadOnly Property Sheets As Sheets Implements _Workbook.Sheets
            Get
                Return New Sheets(Me, SheetList)
            End Get
        End Property

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return Sheets
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Object
            Get
                Return ActiveSheetObject
            End Get
        End Property

        Public ReadOnly Property Windows As Windows
            Get
                Return New Windows({Window})
            End Get
        End Property

        Friend Function UniqueSheetName(baseName As String) As String
            If baseName = "Sheet" Then
                Do
                    sheetCounter += 1
                Loop While SheetList.Any(Function(s) String.Equals(s.Name, "Sheet" & sheetCounter, StringComparison.OrdinalIgnoreCase))
                Return "Sheet" & sheetCounter
            End If
            If Not SheetList.Any(Function(s) String.Equals(s.Name, baseName, StringComparison.OrdinalIgnoreCase)) Then Return baseName
            Dim n = 2
            While SheetList.Any(Function(s) String.Equals(s.Name, baseName & " (" & n & ")", StringComparison.OrdinalIgnoreCase))
                n += 1
            End While
            Return baseName & " (" & n & ")"
        End Function

        Friend Sub PlaceSheet(sheet As Worksheet, before As Object, after As Object)
            sheet.Book = Me
            If Not IsMissing(before) Then
                SheetList.Insert(SheetList.IndexOf(CType(before, Worksheet)), sheet)
            ElseIf Not IsMissing(after) Then
                SheetList.Insert(SheetList.IndexOf(CType(after, Worksheet)) + 1, sheet)
            Else
                SheetList.Add(sheet)
            End If
            Saved = False
        End Sub

        Friend Sub RemoveSheet(sheet As Worksheet)
            If SheetList.Where(Function(s) s.Visible = XlSheetVisibility.xlSheetVisible).Count() <= 1 AndAlso sheet.Visible = XlSheetVisibility.xlSheetVisible Then
                Throw New COMException("A workbook must contain at least one visible worksheet.")
            End If
            Dim at = SheetList.IndexOf(sheet)
            SheetList.Remove(sheet)
            If ActiveSheetObject Is sheet Then
                ActiveSheetObject = Nothing
                ActivateSheet(SheetList(Math.Min(at, SheetList.Count - 1)))
            End If
            Saved = False
        End Sub

        Friend Sub ActivateSheet(sheet As Worksheet)
            If Application.ActiveWorkbookObject IsNot Me Then Activate()
            If ActiveSheetObject Is sheet Then Return
            ActiveSheetObject = sheet
            If sheet.Selection Is Nothing Then
                sheet.Selection = New Range(sheet, 1, 1, 1, 1)
                sheet.ActiveCell = sheet.Selection
            End If
            Application.SelectionObject = Nothing
            Application.OnSheetActivate(sheet)
        End Sub

        Public Sub Activate() Implements _Workbook.Activate
            If ActiveSheetObject Is Nothing AndAlso SheetList.Count > 0 Then
                ActiveSheetObject = SheetList(0)
                If SheetList(0).Selection Is Nothing Then SheetList(0).Selection = New Range(SheetList(0), 1, 1, 1, 1) : SheetList(0).ActiveCell = SheetList(0).Selection
            End If
            If Application.ActiveWorkbookObject Is Me Then Return
            Application.ActiveWorkbookObject = Me
            Application.SelectionObject = Nothing
            Application.OnWorkbookActivate(Me)
        End Sub

        Public Sub Save()
            If FullPath Is Nothing Then
                SaveAs(System.IO.Path.Combine(Environment.CurrentDirectory, bookName & ".xlsx"))
                Return
            End If
            Dim cancel = False
            Application.OnWorkbookBeforeSave(Me, False, cancel)
            If cancel Then Return
            WorkbookFile.Save(Me, FullPath, Nothing)
            Saved = True
        End Sub

        ''' <summary>Writes the workbook to Filename (.xlsx, .xls, .csv; the format follows FileFormat or the extension).</summary>
        Public Sub SaveAs(Optional Filename As Object = Nothing, Optional FileFormat As Object = Nothing, Optional Password As Object = Nothing,
                          Optional WriteResPassword As Object = Nothing, Optional ReadOnlyRecommended As Object = Nothing,
                          Optional CreateBackup As Object = Nothing) Implements _Workbook.SaveAs
            Dim cancel = False
            Application.OnWorkbookBeforeSave(Me, True, cancel)
            If cancel Then Return
            ' Password, WriteResPassword, ReadOnlyRecommended and CreateBackup are ignored here,
            ' though Excel applies them to the saved file.
            Dim target = System.IO.Path.GetFullPath(If(IsMissing(Filename), FullName, CStr(Filename)))
            Dim format = If(IsMissing(FileFormat), CType(Nothing, XlFileFormat?), CType(CInt(FileFormat), XlFileFormat))
            If System.IO.Path.GetExtension(target) = "" Then
                target &= If(format = XlFileFormat.xlExcel8, ".xls", If(format = XlFileFormat.xlCSV, ".csv", ".xlsx"))
            End If
            WorkbookFile.Save(Me, target, format)
            FullPath = target
            Saved = True
        End Sub

        Public Sub SaveCopyAs(Filename As Object)
            WorkbookFile.Save(Me, System.IO.Path.GetFullPath(CStr(Filename)), Nothing)
        End Sub

        Public Sub Close(Optional SaveChanges As Object = Nothing, Optional Filename As Object = Nothing,
                         Optional RouteWorkbook As Object = Nothing) Implements _Workbook.Close
            Dim cancel = False
            Application.OnWorkbookBeforeClose(Me, cancel)
            If cancel Then Return
            ' With SaveChanges missing, unsaved changes are dropped without asking here, where
            ' Excel prompts the user when alerts are on.
            If Not IsMissing(SaveChanges) AndAlso CBool(SaveChanges) Then
                If IsMissing(Filename) Then Save() Else SaveAs(Filename)
            End If
            Application.Workbooks.List.Remove(Me)
            If Application.Clipboard IsNot Nothing AndAlso Application.Clipboard.Sheet.Book Is Me Then Application.Clipboard = Nothing
            If Application.ActiveWorkbookObject Is Me Then
                Application.ActiveWorkbookObject = Nothing
                If Application.Workbooks.List.Count > 0 Then Application.Workbooks.List.Last().Activate()
            End If
        End Sub

        ''' <summary>Names of other workbooks that formulas refer to ("[Book.xlsx]Sheet1!A1"); Nothing when none.</summary>
        Public Function LinkSources(Optional Type As Object = Nothing) As Object
            Dim names = SheetList.SelectMany(Function(s) s.Store.Values).Where(Function(c) c.Formula IsNot Nothing AndAlso c.Formula.Contains("[")) _
                .SelectMany(Function(c) System.Text.RegularExpressions.Regex.Matches(c.Formula, "'?([^'=\[(,]*)\[([^\]]+)\]").Cast(Of System.Text.RegularExpressions.Match)()) _
                .Select(Function(m) System.IO.Path.Combine(m.Groups(1).Value, m.Groups(2).Value)).Distinct().ToArray()
            If names.Length = 0 Then Return Nothing
            Dim arr = Array.CreateInstance(GetType(Object), {names.Length}, {1})
            For i = 0 To names.Length - 1
                arr.SetValue(names(i), i + 1)
            Next
            Return arr
        End Function

        ''' <summary>Turns the formulas that refer to workbook Name into their last values.</summary>
        Public Sub BreakLink(Name As String, Type As XlLinkType)
            Dim file = System.IO.Path.GetFileName(Name)
            For Each sheet In SheetList
                For Each cell In sheet.Store.Values
                    If cell.Formula IsNot Nothing AndAlso cell.Formula.IndexOf("[" & file & "]", StringComparison.OrdinalIgnoreCase) >= 0 Then cell.Formula = Nothing
                Next
            Next
        End Sub
    End Class

    ''' <summary>A workbook's sheets (Sheets and Worksheets), or a chosen few of them (SelectedSheets).</summary>
    Partial Public Class Sheets
        Implements IEnumerable

        Private ReadOnly book As Workbook
        Private ReadOnly list As List(Of Worksheet)

        Friend Sub New(book As Workbook, list As List(Of Worksheet))
            Me.book = book
            Me.list = list
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                If TypeOf Index Is String Then
                    Dim found = list.FirstOrDefault(Function(s) String.Equals(s.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If found Is Nothing Then Throw New COMException("Subscript out of range")
                    Return found
                End If
                Dim i = CInt(Index)
                If i < 1 OrElse i > list.Count Then Throw New COMException("Subscript out of range")
                Return list(i - 1)
            End Get
        End Property

        ''' <summary>Adds Count new sheets before Before, after After, or before the active sheet; the last one added becomes active.</summary>
        Public Function Add(Optional Before As Object = Nothing, Optional After As Object = Nothing, Optional Count As Object = Nothing,
                            Optional Type As Object = Nothing) As Object
            Dim sheet As Worksheet = Nothing
            ' Type is ignored here, so a worksheet is always added whatever sheet type is asked
            ' for.
            For i = 1 To If(IsMissing(Count), 1, CInt(Count))
                sheet = New Worksheet(book, book.UniqueSheetName("Sheet"))
                If IsMissing(Before) AndAlso IsMissing(After) AndAlso book.ActiveSheetObject IsNot Nothing Then
                    book.PlaceSheet(sheet, book.ActiveSheetObject, Nothing)
                Else
                    book.PlaceSheet(sheet, Before, After)
                End If
                book.Application.OnWorkbookNewSheet(book, sheet)
                sheet.Activate()
            Next
            Return sheet
        End Function

        Public Sub [Select](Optional Replace As Object = Nothing)
            ' Only the first sheet is activated here and Replace is ignored, while Excel selects
            ' every sheet in the collection as a group.
            If list.Count > 0 Then list(0).Activate()
        End Sub

        Public Sub Delete()
            For Each s In list.ToList()
                s.Delete()
            Next
        End Sub

        ''' <summary>Nothing is shown here: print preview closes at once.</summary>
        Public Function PrintPreview(Optional EnableChanges As Object = Nothing) As Object
            Return Nothing
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return list.ToList().GetEnumerator()
        End Function
    End Class

End Namespace
