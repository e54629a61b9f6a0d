' Searches every Excel file in a chosen folder and writes one result row per matching cell to a
' result sheet in the active workbook. In replace mode it also rewrites the matches. In fill mode
' it lists, and may overwrite, every cell of a fixed range. The handler validates the form's
' inputs, then reuses or adds the result sheet and writes its headers. It then opens each file
' that is not already open, filters its worksheets by position or name, and finds cells with
' Find/FindNext or walks the range cell by cell. Counters and the merged-cell answer are kept
' across all files.
Imports System.IO
Imports ExcelTools
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ExcelToolForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs as a click handler. The sender decides between search-only and replace mode. The result
    ''' sheet's row counter `outRow` and the merged-cell decision persist across every workbook and
    ''' sheet in one run.
    ''' </summary>
    Private Sub GenerateWorkbookIndex(ByVal sender As Object, ByVal e As EventArgs)
        Dim searchOnly As Boolean
        Dim lookIn, idx, sheetIndex As Integer
        Dim text, filePath, sheetName As String
        Dim lookAt As Integer
        Dim cell As Excel.Range
        Dim firstAddress As String
        Dim resultSheet As Excel.Worksheet
        Dim cellValue As Object
        Dim searchRange As Excel.Range
        Dim sameFolder As Boolean
        Dim sheet As Excel.Worksheet
        Dim activeBook, book As Excel.Workbook
        ' `fillMode` lists every cell of the typed range instead of searching. `mergeAsked` and
        ' `unmergeCells` record the single merged-cell answer, which is asked at most once per
        ' run.
        Dim fillMode, mergeAsked, unmergeCells As Boolean
        Dim cellCount As Long
        Dim files As List(Of String)
        Dim folderPath As String
        Dim openNames As List(Of String)
        Dim rangeType As String
        Dim currentSheet As Excel.Worksheet
        Dim activeSheetObject As Object
        Dim prefixed As Boolean
        Dim parentSheet As Excel.Worksheet
        Dim replaceArea, firstCell As Excel.Range
        Dim matched, prefixed2 As Boolean
        Dim replaceArea2 As Excel.Range
        Dim rootFolder As String
        ' Row 1 holds the headers, so `outRow` starts at 1. It is incremented before each write,
        ' which puts the first result on row 2.
        Dim outRow As Integer
        Dim FindText, ReplaceText As String

        Try
            ' When no source folder is known, a load is attempted first. If it is still empty, the
            ' form closes and a ZCTIP dialog is shown modally before leaving.
            If ExcelHelper.SourceFolder = "" Then
                ExcelHelper.LoadSourceFolder()
                If ExcelHelper.SourceFolder = "" Then
                    Me.Close()
                    Call New ZCTIP().ShowDialog()
                    Exit Sub
                End If
            End If
            If ExcelHelper.SourceFolder = "" Then Exit Sub

            searchOnly = True
            ' A property of the sender is read late-bound and compared with a resource string.
            ' Only an exact match switches to replace mode. Any other sender runs a plain search.
            If CallByName(sender, ResourceLoader.StringResources.GetString(14736), CallType.Get) = ResourceLoader.StringResources.GetString(464304) Then
                searchOnly = False
            End If
            If Not searchOnly Then
                ' Replace mode asks for confirmation before anything is opened or changed.
                ' Answering No leaves without touching the result sheet.
                If MsgBox(GetExcelItem(465718), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, GetExcelItem(3290)) = MsgBoxResult.No Then Exit Sub
            End If

            ' `lookIn` feeds both Excel's Find and the hand-written merged-cell comparison further
            ' down. Those two paths must agree on values versus formulas.
            lookIn = Excel.XlFindLookIn.xlValues
            If YI_RadioButton2.Checked Then
                lookIn = Excel.XlFindLookIn.xlFormulas
            End If
            filePath = ""
            sheetName = ""
            outRow = 1
            searchRange = Nothing
            ' `xlWhole` requires the entire cell content to equal the find text. `xlPart` accepts
            ' it anywhere inside the cell.
            If PpCheckBox.Checked Then
                lookAt = Excel.XlLookAt.xlWhole
            Else
                lookAt = Excel.XlLookAt.xlPart
            End If
            fillMode = YI_CheckBox4.Checked
            mergeAsked = False
            ' The `True` default is never what decides. It is only read after `mergeAsked` has
            ' been set by the user's answer.
            unmergeCells = True

            ' The folder must exist before it is stored as a setting. An empty or missing folder
            ' stops the run with an error message.
            text = Trim(WjjText.Text)
            If text = "" OrElse Not Directory.Exists(text) Then
                MsgBox(GetExcelItem(465830), MsgBoxStyle.Critical, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If
            ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(465564), text)
            ' Appends the separator resource when the path does not already end with it. Both
            ' `rootFolder` and the `sameFolder` comparison then use this trailing form.
            If Strings.Right(text, 1) <> CStr(GetExcelItem(17706)) Then
                text = text & CStr(GetExcelItem(17706))
            End If
            rootFolder = text

            FindText = YI_Text2.Text
            ReplaceText = YI_Text3.Text
            ' Fill mode does not need a find text because it lists every cell of the range
            ' regardless of content. All other modes require one.
            If Not fillMode AndAlso FindText = "" Then
                MsgBox(GetExcelItem(465854), MsgBoxStyle.Critical, ResourceLoader.StringResources.GetString(3290))
                YI_Text2.Focus()
                Exit Sub
            End If
            ' The sheet-by-name option needs a name to compare against. An empty box stops the
            ' run.
            If YI_sheetR3.Checked AndAlso YI_TextBox1.Text = "" Then
                MsgBox(ResourceLoader.StringResources.GetString(465880), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                YI_TextBox1.Focus()
                Exit Sub
            End If

            ' `ActiveWorkbook` is `Nothing` when no workbook is open, so a blank one is added
            ' first. That keeps `activeBook` and the result sheet available.
            If GetWorkbookCount(ExcelHelper.ExcelApp.Workbooks) = 0 Then
                ExcelHelper.ExcelApp.Workbooks.Add()
            End If
            activeBook = ExcelHelper.ExcelApp.ActiveWorkbook
            ' sameFolder is True only when the active workbook's folder equals the typed
            ' folder path. It picks the hyperlink target below: book name when True, full path
            ' otherwise.
            If CStr(ExcelHelper.GetDirectoryPath(activeBook.FullName)) <> text Then
                sameFolder = False
            Else
                sameFolder = True
            End If

            ' From here `text` holds the typed range address instead of the folder. `rootFolder`
            ' already keeps the folder.
            If YI_RangeR2.Checked Then
                text = Trim(YI_TextBox2.Text)
                If text = "" Then
                    MsgBox(GetExcelItem(465926), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    YI_TextBox2.Focus()
                    Exit Sub
                End If
                ' Addresses longer than 256 characters are rejected before they are handed to
                ' Excel.
                If Len(text) > 256 Then
                    MsgBox(GetExcelItem(465996), MsgBoxStyle.Information, GetExcelItem(3290))
                    YI_TextBox2.Focus()
                    Exit Sub
                End If
                ' `ResolveReference` checks the address against the active workbook. An empty
                ' result means it could not be resolved. Two other specific results are rejected:
                ' one always, the other only when fill mode is on.
                rangeType = OfficeTools.OfficeHelper.ResolveReference(activeBook, text)
                If rangeType = "" Then
                    MsgBox(GetExcelItem(466038), MsgBoxStyle.Information, GetExcelItem(3290))
                    YI_TextBox2.Focus()
                    Exit Sub
                End If
                If rangeType = ResourceLoader.StringResources.GetString(465598) Then
                    MsgBox(ResourceLoader.StringResources.GetString(466086), MsgBoxStyle.Information, GetExcelItem(3290))
                    YI_TextBox2.Focus()
                    Exit Sub
                End If
                If rangeType = ResourceLoader.StringResources.GetString(465632) AndAlso fillMode Then
                    MsgBox(GetExcelItem(466124), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    YI_TextBox2.Focus()
                    Exit Sub
                End If
            End If

            ' Counts the cells that fill mode would list, summed over every area of the range. For
            ' example, an `A1:B3,D1` range gives 3×2 + 1×1 = 7 cells.
            cellCount = 0
            If fillMode Then
                cell = CallByName(activeBook.ActiveSheet, ResourceLoader.StringResources.GetString(377558), CallType.Get, YI_TextBox2.Text)
                For idx = 1 To cell.Areas.Count
                    cellCount = cellCount + cell.Areas(idx).Rows.Count * GetRangeCount(cell.Areas(idx).Columns)
                Next
                ' Above 100 cells the user must confirm. Any answer but Yes stops the run before
                ' the result sheet is touched.
                If cellCount > 100 Then
                    If MsgBox(ResourceLoader.StringResources.GetString(466228) & CStr(cellCount) & ResourceLoader.StringResources.GetString(466266), MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
                End If
            End If
            ' Fill mode only works together with the specific-range option. Otherwise the check
            ' box is cleared and the run ends.
            If fillMode AndAlso Not YI_RangeR2.Checked Then
                MsgBox(ResourceLoader.StringResources.GetString(466298), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                YI_CheckBox4.Checked = False
                Exit Sub
            End If

            ' Decides where results go. The active sheet is reused when a nested property matches
            ' a resource value. Otherwise the branch below checks whether the sheet looks like an
            ' earlier result sheet.
            If CallByName(CallByName(activeBook.ActiveSheet, ResourceLoader.StringResources.GetString(52516), CallType.Get), ResourceLoader.StringResources.GetString(45394), CallType.Get) = ResourceLoader.StringResources.GetString(29028) Then
                resultSheet = activeBook.ActiveSheet
            Else
                activeSheetObject = activeBook.ActiveSheet
                ' The sheet qualifies when a property equals the resource also used as the
                ' result-sheet name below, and cells (1,1) to (1,3) hold strings equal to three of
                ' the header resources written further down.
                If CallByName(activeSheetObject, ResourceLoader.StringResources.GetString(11956), CallType.Get) = ResourceLoader.StringResources.GetString(283482) _
                    And (TypeName(CallByName(activeSheetObject, ResourceLoader.StringResources.GetString(45380), CallType.Get, 1, 1)) = ResourceLoader.StringResources.GetString(11418) _
                        AndAlso CallByName(CallByName(activeSheetObject, ResourceLoader.StringResources.GetString(45380), CallType.Get, 1, 1), ResourceLoader.StringResources.GetString(38136), CallType.Get) = GetExcelItem(17194)) _
                    And (TypeName(CallByName(activeSheetObject, ResourceLoader.StringResources.GetString(45380), CallType.Get, 1, 2)) = CStr(GetExcelItem(11418)) _
                        AndAlso CallByName(CallByName(activeSheetObject, ResourceLoader.StringResources.GetString(45380), CallType.Get, 1, 2), ResourceLoader.StringResources.GetString(38136), CallType.Get) = ResourceLoader.StringResources.GetString(17182)) _
                    And (TypeName(CallByName(activeSheetObject, CStr(GetExcelItem(45380)), CallType.Get, 1, 3)) = CStr(GetExcelItem(11418)) _
                        AndAlso CallByName(CallByName(activeSheetObject, CStr(GetExcelItem(45380)), CallType.Get, 1, 3), ResourceLoader.StringResources.GetString(38136), CallType.Get) = ResourceLoader.StringResources.GetString(328994)) Then
                    resultSheet = activeBook.ActiveSheet
                Else
                    ' A new sheet is inserted before the first sheet. In every branch the result
                    ' sheet ends up being the active sheet.
                    resultSheet = activeBook.Sheets.Add(activeBook.Sheets(1))
                End If
                activeSheetObject = Nothing
            End If

            With resultSheet
                ' Renaming throws when the name cannot be used, for example when another sheet
                ' already carries it. The sheet then keeps its current name and the run continues.
                Try
                    .Name = CStr(GetExcelItem(283482))
                Catch ex As Exception
                End Try
                ' Only contents are cleared, so earlier results are wiped before the new headers
                ' are written.
                .Cells.ClearContents()
                CallByName(.Cells(1, 1), ResourceLoader.StringResources.GetString(38136), CallType.Let, ResourceLoader.StringResources.GetString(17194))
                CallByName(.Cells(1, 2), CStr(GetExcelItem(38136)), CallType.Let, ResourceLoader.StringResources.GetString(466372))
                CallByName(.Cells(1, 3), ResourceLoader.StringResources.GetString(38136), CallType.Let, ResourceLoader.StringResources.GetString(17182))
                CallByName(.Cells(1, 4), CStr(GetExcelItem(38136)), CallType.Let, ResourceLoader.StringResources.GetString(328994))
                CallByName(.Cells(1, 5), ResourceLoader.StringResources.GetString(38136), CallType.Let, GetExcelItem(172744))
                CallByName(.Cells(1, 6), ResourceLoader.StringResources.GetString(38136), CallType.Let, ResourceLoader.StringResources.GetString(273746))
                ' Column 7 records the new cell content, so it gets a header and a width only in
                ' replace mode.
                If Not searchOnly Then
                    CallByName(.Cells(1, 7), CStr(GetExcelItem(38136)), CallType.Let, ResourceLoader.StringResources.GetString(466386))
                End If
                .Cells.Font.Name = ResourceLoader.StringResources.GetString(2690)
                .Cells.Font.Size = 9
                .Cells.ShrinkToFit = True
                CallByName(.Rows(GetExcelItem(123228)), ResourceLoader.StringResources.GetString(9834), CallType.Let, Excel.Constants.xlCenter)
                .Rows.RowHeight = 18
                CallByName(.Columns(1), ResourceLoader.StringResources.GetString(9766), CallType.Let, 30)
                CallByName(.Columns(2), ResourceLoader.StringResources.GetString(9766), CallType.Let, 30)
                CallByName(.Columns(3), ResourceLoader.StringResources.GetString(9766), CallType.Let, 22)
                CallByName(.Columns(4), CStr(GetExcelItem(9766)), CallType.Let, 7)
                CallByName(.Columns(5), ResourceLoader.StringResources.GetString(9766), CallType.Let, 25)
                CallByName(.Columns(6), ResourceLoader.StringResources.GetString(9766), CallType.Let, 20)
                If Not searchOnly Then
                    CallByName(.Columns(7), ResourceLoader.StringResources.GetString(9766), CallType.Let, 25)
                End If
                ' The split and freeze are applied to the active window. That window shows the
                ' result sheet, since every branch above leaves it active.
                SetSplitRow(ExcelHelper.ExcelApp.ActiveWindow, 1)
                ExcelHelper.ExcelApp.ScreenUpdating = True
                SetFreezePanes(ExcelHelper.ExcelApp.ActiveWindow, True)
            End With

            ' The search covers only the top level unless the subfolder option is checked.
            ' `GetFiles` returns every file, and filtering happens next.
            Dim allFiles As String() = My.Computer.FileSystem.GetFiles(rootFolder, CType(IIf(Not YI_ChildDir.Checked, FileIO.SearchOption.SearchTopLevelOnly, FileIO.SearchOption.SearchAllSubDirectories), FileIO.SearchOption)).ToArray
            files = New List(Of String)
            For Each text In allFiles
                ' `FilterExcelFileName` returns an empty string for files that should be skipped.
                ' Only non-empty results are processed.
                text = CStr(ExcelHelper.FilterExcelFileName(text))
                If text <> "" Then
                    files.Add(text)
                End If
            Next
            ' With no matching files, the run ends here. The result sheet then keeps only its
            ' freshly written headers.
            If files.Count = 0 Then Exit Sub

            ' Alerts, link-update prompts and screen redraws are switched off while many books are
            ' opened. They are restored at the end and at each cancellation point.
            ExcelHelper.ExcelApp.DisplayAlerts = False
            ExcelHelper.ExcelApp.AskToUpdateLinks = False
            ExcelHelper.ExcelApp.ScreenUpdating = False
            SetSheetControlsEnabled(True)
            YI_ProgressBar1.Value = 0
            YI_ProgressBar1.Maximum = files.Count
            folderPath = ""
            ' `openNames` is a snapshot taken before the loop. Books opened later are not in it,
            ' which is how the end of each iteration knows to close them.
            openNames = ExcelHelper.GetWorkbookNames()

            For idx = 0 To files.Count - 1
                filePath = files(idx)
                ' Open workbooks are matched by file name alone. A book already open under that
                ' name is used as is instead of being opened again.
                If openNames.Contains(ExcelHelper.GetLastPathSegment(filePath)) Then
                    book = ExcelHelper.ExcelApp.Workbooks(ExcelHelper.GetLastPathSegment(filePath))
                Else
                    currentSheet = ExcelHelper.ExcelApp.ActiveSheet
                    ExcelHelper.IsSheetBlank(currentSheet, True)
                    ' The second argument passes `False` for `UpdateLinks`, so external links are
                    ' not refreshed on open.
                    book = ExcelHelper.ExcelApp.Workbooks.Open(filePath, False)
                End If
                ' Toggling `TopMost` raises the form above Excel after a book opens, without
                ' leaving it pinned on top.
                Me.TopMost = True
                Me.Refresh()
                Me.TopMost = False
                folderPath = book.Path
                ' The progress bar advances once per file, because its maximum was set to the file
                ' count.
                CType(YI_ProgressBar1, ProgressBar).Value += 1
                Ts1Label.Text = ResourceLoader.StringResources.GetString(92496) & book.Name
                Ts2Label.Text = ResourceLoader.StringResources.GetString(158626) & folderPath
                ' `DoEvents` lets the form process a close request, which sets `_isClosing`. The
                ' run then restores Excel's settings and leaves mid-file.
                Application.DoEvents()
                If _isClosing Then
                    ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelHelper.ExcelApp.AskToUpdateLinks = True
                    Exit Sub
                End If

                For sheetIndex = 1 To book.Worksheets.Count
                    sheet = book.Worksheets(sheetIndex)
                    sheetName = sheet.Name
                    ' Skips the result sheet itself when the current book is the result sheet's
                    ' parent. A property of that parent, read late-bound, is compared with
                    ' `book.Name`, and the sheet names are compared.
                    If Not (book.Name = CallByName(resultSheet.Parent, ResourceLoader.StringResources.GetString(14736), CallType.Get) AndAlso sheet.Name = resultSheet.Name) Then
                        ' With the index option, only the worksheet at that position is examined.
                        ' For example, a value of 2 keeps just the second worksheet of each book.
                        If YI_sheetR2.Checked Then
                            If sheetIndex <> N1NumericUpDown.Value Then Continue For
                        End If
                        ' Name filtering is either a case-sensitive substring test or exact
                        ' equality. For example, "Sales" matches "Sales_Q1" only in substring
                        ' mode.
                        If YI_sheetR3.Checked Then
                            If MhCheckBox.Checked Then
                                If Not (InStr(sheetName, YI_TextBox1.Text, CompareMethod.Binary) > 0) Then Continue For
                            Else
                                If sheetName <> YI_TextBox1.Text Then Continue For
                            End If
                        End If

                        Ts1Label.Text = ResourceLoader.StringResources.GetString(92496) & book.Name & ResourceLoader.StringResources.GetString(466400) & sheetName
                        Ts2Label.Text = CStr(GetExcelItem(158626)) & folderPath
                        Me.Refresh()
                        Application.DoEvents()
                        If _isClosing Then
                            ExcelHelper.ExcelApp.ScreenUpdating = True
                            ExcelHelper.ExcelApp.DisplayAlerts = True
                            ExcelHelper.ExcelApp.AskToUpdateLinks = True
                            Exit Sub
                        End If

                        ' In replace mode with the whole-sheet scope, a protected sheet is not
                        ' searched. It gets a result row with a resource message instead. A
                        ' late-bound property under column 5 is set to 3, the same marking used
                        ' for a bad range below.
                        If Not searchOnly AndAlso YI_RangeR1.Checked AndAlso sheet.ProtectContents Then
                            outRow += 1
                            With resultSheet
                                CallByName(.Cells(outRow, 1), CStr(GetExcelItem(38136)), CallType.Let, book.Name)
                                CallByName(.Cells(outRow, 2), ResourceLoader.StringResources.GetString(38136), CallType.Let, folderPath)
                                CallByName(.Cells(outRow, 3), ResourceLoader.StringResources.GetString(38136), CallType.Let, sheetName)
                                CallByName(.Cells(outRow, 5), ResourceLoader.StringResources.GetString(38136), CallType.Let, GetExcelItem(466414))
                                CallByName(CallByName(.Cells(outRow, 5), CStr(GetExcelItem(7732)), CallType.Get), CStr(GetExcelItem(44150)), CallType.Let, 3)
                                Continue For
                            End With
                        End If

                        ' The whole-sheet scope searches all cells. Otherwise the typed address is
                        ' applied to each sheet in turn.
                        If YI_RangeR1.Checked Then
                            searchRange = sheet.Cells
                        Else
                            Try
                                ' `Range` throws when the address does not fit this sheet. The
                                ' failure becomes a marked result row, and the loop moves on to
                                ' the next sheet.
                                searchRange = sheet.Range(YI_TextBox2.Text)
                            Catch ex As Exception
                                outRow += 1
                                With resultSheet
                                    CallByName(.Cells(outRow, 1), CStr(GetExcelItem(38136)), CallType.Let, book.Name)
                                    CallByName(.Cells(outRow, 2), ResourceLoader.StringResources.GetString(38136), CallType.Let, folderPath)
                                    CallByName(.Cells(outRow, 3), ResourceLoader.StringResources.GetString(38136), CallType.Let, sheetName)
                                    CallByName(.Cells(outRow, 5), ResourceLoader.StringResources.GetString(38136), CallType.Let, ResourceLoader.StringResources.GetString(466450))
                                    CallByName(CallByName(.Cells(outRow, 5), CStr(GetExcelItem(7732)), CallType.Get), CStr(GetExcelItem(44150)), CallType.Let, 3)
                                    Continue For
                                End With
                            End Try
                        End If

                        With searchRange
                            ' Fill mode writes a row for every cell of the range, whether or not
                            ' it holds anything. In replace mode it also sets every such cell to
                            ' the replace text.
                            If fillMode Then
                                For Each cell In searchRange
                                    outRow += 1
                                    With resultSheet
                                        ' Error values such as #N/A are replaced by a resource
                                        ' text before being written. The value is converted by
                                        ' `GetObjectValue` when it is written to column 5.
                                        cellValue = cell.Value
                                        If ExcelToolbox.ToolboxModule.IsErrorValue(cellValue) Then
                                            cellValue = GetExcelItem(466502)
                                        End If
                                        CallByName(.Cells(outRow, 1), CStr(GetExcelItem(38136)), CallType.Let, book.Name)
                                        CallByName(.Cells(outRow, 2), CStr(GetExcelItem(38136)), CallType.Let, folderPath)
                                        CallByName(.Cells(outRow, 3), ResourceLoader.StringResources.GetString(38136), CallType.Let, sheetName)
                                        CallByName(.Cells(outRow, 4), ResourceLoader.StringResources.GetString(38136), CallType.Let, cell.Address(False, False))
                                        Try
                                            ' The hyperlink targets the book name when the book
                                            ' lives in the typed folder, and the full path
                                            ' otherwise. Its sub-address is built from a prefix,
                                            ' the sheet name, a separator and the relative
                                            ' address. A failed `Add` leaves the address as plain
                                            ' text.
                                            resultSheet.Hyperlinks.Add(.Cells(outRow, 4), CStr(IIf(sameFolder, book.Name, book.FullName)), ResourceLoader.StringResources.GetString(19512) & sheet.Name & CStr(GetExcelItem(402430)) & cell.Address(False, False), , cell.Address(False, False))
                                        Catch ex As Exception
                                        End Try
                                        CallByName(.Cells(outRow, 5), ResourceLoader.StringResources.GetString(38136), CallType.Let, ExcelToolbox.ToolboxModule.GetObjectValue(cellValue))
                                        text = CStr(cell.Formula)
                                        ' Only content that starts with the resource marker goes
                                        ' to column 6. It is stored there with another resource
                                        ' prefix in front.
                                        If Strings.Left(text, 1) = ResourceLoader.StringResources.GetString(5196) Then
                                            CallByName(.Cells(outRow, 6), CStr(GetExcelItem(38136)), CallType.Let, CStr(GetExcelItem(19512)) & text)
                                        End If
                                        If Not searchOnly Then
                                            If cell.MergeCells Then
                                                ' The first merged cell of the run triggers a single
                                                ' question that defaults to No. The answer then
                                                ' applies to every later merged cell in all files.
                                                If Not mergeAsked Then
                                                    If MsgBox(GetExcelItem(466512), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, ResourceLoader.StringResources.GetString(3290)) = MsgBoxResult.Yes Then
                                                        unmergeCells = True
                                                    Else
                                                        unmergeCells = False
                                                    End If
                                                    mergeAsked = True
                                                End If
                                                If mergeAsked Then
                                                    ' Yes unmerges the area and writes only the current
                                                    ' cell. Because `For Each` visits every cell of the
                                                    ' former area, each of them is written in turn.
                                                    If unmergeCells Then
                                                        cell.MergeArea.UnMerge()
                                                        cell.Value = ExcelToolbox.ToolboxModule.GetObjectValue(ReplaceText)
                                                        CallByName(.Cells(outRow, 7), ResourceLoader.StringResources.GetString(38136), CallType.Let, ExcelToolbox.ToolboxModule.GetObjectValue(ReplaceText))
                                                    Else
                                                        ' No keeps the merge and writes the whole merged
                                                        ' area at once.
                                                        cell.MergeArea.Value = ExcelToolbox.ToolboxModule.GetObjectValue(ReplaceText)
                                                        CallByName(.Cells(outRow, 7), CStr(GetExcelItem(38136)), CallType.Let, ExcelToolbox.ToolboxModule.GetObjectValue(ReplaceText))
                                                    End If
                                                End If
                                            Else
                                                cell.Value = ExcelToolbox.ToolboxModule.GetObjectValue(ReplaceText)
                                                CallByName(.Cells(outRow, 7), ResourceLoader.StringResources.GetString(38136), CallType.Let, ExcelToolbox.ToolboxModule.GetObjectValue(ReplaceText))
                                            End If
                                        End If
                                    End With
                                Next
                            Else
                                ' Searches forward from the range's default start with the chosen
                                ' look-in and match mode. Arguments left out keep whatever Excel's
                                ' Find last used, such as case matching.
                                cell = .Find(FindText, , lookIn, lookAt, , Excel.XlSearchDirection.xlNext)
                                If cell Is Nothing Then
                                    ' When Find reports nothing, the first cell of the first area
                                    ' gets a second, manual check. This happens only when a
                                    ' late-bound property of that cell, read with two `False`
                                    ' arguments, equals a resource value and the cell is merged.
                                    If CallByName(searchRange.Areas(1).Cells(1), ResourceLoader.StringResources.GetString(45394), CallType.Get, False, False) = ResourceLoader.StringResources.GetString(8260) Then
                                        firstCell = searchRange.Areas(1).Cells(1)
                                        If firstCell.MergeCells Then
                                            matched = False
                                            ' In values mode, an empty cell never matches. Whole
                                            ' mode compares the text for equality, and part mode
                                            ' uses `String.Contains`, which is case-sensitive.
                                            If lookIn = Excel.XlFindLookIn.xlValues Then
                                                If firstCell.Value IsNot Nothing Then
                                                    If lookAt = Excel.XlLookAt.xlWhole Then
                                                        If CStr(firstCell.Value) = FindText Then
                                                            matched = True
                                                        End If
                                                    End If
                                                    If lookAt = Excel.XlLookAt.xlPart Then
                                                        If CStr(firstCell.Value).Contains(FindText) Then
                                                            matched = True
                                                        End If
                                                    End If
                                                End If
                                            End If
                                            ' In formulas mode, whole mode compares the formula
                                            ' text for equality. Part mode calls a late-bound
                                            ' member on the formula string with the find text and
                                            ' treats a true result as a match.
                                            If lookIn = Excel.XlFindLookIn.xlFormulas Then
                                                If lookAt = Excel.XlLookAt.xlWhole Then
                                                    If firstCell.Formula = FindText Then
                                                        matched = True
                                                    End If
                                                End If
                                                If lookAt = Excel.XlLookAt.xlPart Then
                                                    If CallByName(firstCell.Formula, CStr(GetExcelItem(338620)), CallType.Get, FindText) Then
                                                        matched = True
                                                    End If
                                                End If
                                            End If
                                            ' A manual match is recorded and replaced exactly as a
                                            ' Find hit would be. This lets a merged first cell
                                            ' appear in the results.
                                            If matched Then
                                                outRow += 1
                                                cell = firstCell
                                                With resultSheet
                                                    cellValue = cell.Value
                                                    If ExcelToolbox.ToolboxModule.IsErrorValue(cellValue) Then
                                                        cellValue = ResourceLoader.StringResources.GetString(466502)
                                                    End If
                                                    CallByName(.Cells(outRow, 1), ResourceLoader.StringResources.GetString(38136), CallType.Let, book.Name)
                                                    CallByName(.Cells(outRow, 2), ResourceLoader.StringResources.GetString(38136), CallType.Let, folderPath)
                                                    CallByName(.Cells(outRow, 3), ResourceLoader.StringResources.GetString(38136), CallType.Let, sheetName)
                                                    CallByName(.Cells(outRow, 4), CStr(GetExcelItem(38136)), CallType.Let, cell.Address(False, False))
                                                    Try
                                                        resultSheet.Hyperlinks.Add(.Cells(outRow, 4), CStr(IIf(sameFolder, book.Name, book.FullName)), ResourceLoader.StringResources.GetString(19512) & sheet.Name & ResourceLoader.StringResources.GetString(402430) & cell.Address(False, False), , cell.Address(False, False))
                                                    Catch ex As Exception
                                                    End Try
                                                    CallByName(.Cells(outRow, 5), ResourceLoader.StringResources.GetString(38136), CallType.Let, ExcelToolbox.ToolboxModule.GetObjectValue(cellValue))
                                                    text = CStr(cell.Formula)
                                                    If Strings.Left(text, 1) = ResourceLoader.StringResources.GetString(5196) Then
                                                        CallByName(.Cells(outRow, 6), CStr(GetExcelItem(38136)), CallType.Let, CStr(GetExcelItem(19512)) & text)
                                                    End If
                                                    If Not searchOnly Then
                                                        ' Tracks whether the cell was given a temporary
                                                        ' prefix, so that it can be stripped after the
                                                        ' replace.
                                                        prefixed2 = False
                                                        Dim parentSheet2 As Excel.Worksheet = cell.Parent
                                                        ' `Replace` runs on the union of the found cell and
                                                        ' the sheet's bottom-right cell. Besides this cell,
                                                        ' only that corner cell is in its scope.
                                                        replaceArea2 = ExcelHelper.ExcelApp.Union(cell, sheet.Cells(GetRangeCount(parentSheet2.Rows), parentSheet2.Columns.Count))
                                                        ' There are three cases. A formula cell in formulas
                                                        ' mode is replaced inside its formula text. A whole
                                                        ' match overwrites the value outright. A partial
                                                        ' match prefixes the value, replaces within it and
                                                        ' strips the prefix again.
                                                        If lookIn = Excel.XlFindLookIn.xlFormulas AndAlso text.StartsWith(ResourceLoader.StringResources.GetString(5196)) Then
                                                            replaceArea2.Replace(FindText, ReplaceText, lookAt)
                                                        ElseIf lookAt = Excel.XlLookAt.xlWhole Then
                                                            cell.Value = ExcelToolbox.ToolboxModule.GetObjectValue(ReplaceText)
                                                        Else
                                                            ' For example, a value abc with find b and replace x
                                                            ' becomes <prefix>abc, then <prefix>axc after
                                                            ' `Replace`. Dropping the first character leaves
                                                            ' axc, which is written back.
                                                            cell.Value = ResourceLoader.StringResources.GetString(19512) & cell.Value
                                                            prefixed2 = True
                                                            replaceArea2.Replace(FindText, ReplaceText, Excel.XlLookAt.xlPart)
                                                        End If
                                                        cellValue = cell.Value
                                                        If prefixed2 Then
                                                            ' `Strings.Right` with a length of `Len - 1` removes
                                                            ' exactly one leading character. This happens only
                                                            ' when the value still starts with the prefix.
                                                            If CStr(cellValue).StartsWith(ResourceLoader.StringResources.GetString(19512)) Then
                                                                cellValue = Strings.Right(CStr(cellValue), Len(cellValue) - 1)
                                                            End If
                                                        End If
                                                        If ExcelToolbox.ToolboxModule.IsErrorValue(cellValue) Then
                                                            cellValue = GetExcelItem(466502)
                                                        End If
                                                        cellValue = ExcelToolbox.ToolboxModule.GetObjectValue(cellValue)
                                                        If prefixed2 Then
                                                            ' Only a prefixed cell is written back. In the other
                                                            ' two branches the cell already holds its final
                                                            ' content.
                                                            cell.Value = cellValue
                                                        End If
                                                        CallByName(.Cells(outRow, 7), ResourceLoader.StringResources.GetString(38136), CallType.Let, cellValue)
                                                    End If
                                                End With
                                            End If
                                        End If
                                    End If
                                Else
                                    ' `firstAddress` uses the absolute address. The loop stops
                                    ' when `FindNext` wraps back to it, or returns `Nothing`
                                    ' because replacements left no more hits.
                                    firstAddress = cell.Address
                                    Do
                                        outRow += 1
                                        With resultSheet
                                            cellValue = cell.Value
                                            If ExcelToolbox.ToolboxModule.IsErrorValue(cellValue) Then
                                                cellValue = GetExcelItem(466502)
                                            End If
                                            CallByName(.Cells(outRow, 1), CStr(GetExcelItem(38136)), CallType.Let, book.Name)
                                            CallByName(.Cells(outRow, 2), ResourceLoader.StringResources.GetString(38136), CallType.Let, folderPath)
                                            CallByName(.Cells(outRow, 3), ResourceLoader.StringResources.GetString(38136), CallType.Let, sheetName)
                                            CallByName(.Cells(outRow, 4), ResourceLoader.StringResources.GetString(38136), CallType.Let, cell.Address(False, False))
                                            Try
                                                resultSheet.Hyperlinks.Add(.Cells(outRow, 4), CStr(IIf(sameFolder, book.Name, book.FullName)), CStr(GetExcelItem(19512)) & sheet.Name & CStr(GetExcelItem(402430)) & cell.Address(False, False), , cell.Address(False, False))
                                            Catch ex As Exception
                                            End Try
                                            CallByName(.Cells(outRow, 5), CStr(GetExcelItem(38136)), CallType.Let, ExcelToolbox.ToolboxModule.GetObjectValue(cellValue))
                                            text = CStr(cell.Formula)
                                            If Strings.Left(text, 1) = CStr(GetExcelItem(5196)) Then
                                                CallByName(.Cells(outRow, 6), ResourceLoader.StringResources.GetString(38136), CallType.Let, ResourceLoader.StringResources.GetString(19512) & text)
                                            End If
                                            If Not searchOnly Then
                                                prefixed = False
                                                parentSheet = cell.Parent
                                                ' This is the same replace procedure as for the
                                                ' merged first cell above. It likewise confines
                                                ' `Replace` to this cell and the sheet's corner
                                                ' cell.
                                                replaceArea = ExcelHelper.ExcelApp.Union(cell, sheet.Cells(parentSheet.Rows.Count, GetRangeCount(parentSheet.Columns)))
                                                If lookIn = Excel.XlFindLookIn.xlFormulas AndAlso text.StartsWith(ResourceLoader.StringResources.GetString(5196)) Then
                                                    replaceArea.Replace(FindText, ReplaceText, lookAt)
                                                ElseIf lookAt = Excel.XlLookAt.xlWhole Then
                                                    cell.Value = ExcelToolbox.ToolboxModule.GetObjectValue(ReplaceText)
                                                Else
                                                    ' The prefix comes from the same resource checked
                                                    ' when stripping, so the one-character strip below
                                                    ' applies to it.
                                                    cell.Value = GetExcelItem(19512) & cell.Value
                                                    prefixed = True
                                                    replaceArea.Replace(FindText, ReplaceText, Excel.XlLookAt.xlPart)
                                                End If
                                                cellValue = cell.Value
                                                If prefixed Then
                                                    If CStr(cellValue).StartsWith(ResourceLoader.StringResources.GetString(19512)) Then
                                                        cellValue = Strings.Right(CStr(cellValue), Len(cellValue) - 1)
                                                    End If
                                                End If
                                                If ExcelToolbox.ToolboxModule.IsErrorValue(cellValue) Then
                                                    cellValue = ResourceLoader.StringResources.GetString(466502)
                                                End If
                                                cellValue = ExcelToolbox.ToolboxModule.GetObjectValue(cellValue)
                                                If prefixed Then
                                                    cell.Value = cellValue
                                                End If
                                                CallByName(.Cells(outRow, 7), CStr(GetExcelItem(38136)), CallType.Let, cellValue)
                                            End If
                                        End With
                                        ' `FindNext` continues after the current cell with the
                                        ' settings of the last Find. Those are the options chosen
                                        ' for this run.
                                        cell = .FindNext(cell)
                                    Loop While cell IsNot Nothing AndAlso cell.Address <> firstAddress
                                End If
                            End If
                        End With
                    End If
                Next

                ' Only workbooks opened by this loop are closed. They are saved only in replace
                ' mode; a search leaves the files as they were.
                If Not openNames.Contains(ExcelHelper.GetLastPathSegment(filePath)) Then
                    book.Close(Not searchOnly)
                End If
            Next

            ' This is the normal end of the run. Excel's settings return to their interactive
            ' values, and the controls get the counterpart of the call made before the loop.
            ExcelHelper.ExcelApp.ScreenUpdating = True
            ExcelHelper.ExcelApp.AskToUpdateLinks = True
            ExcelHelper.ExcelApp.DisplayAlerts = True
            SetSheetControlsEnabled(False)
            Ts1Label.Text = ""
            Me.Activate()
            ' The completion message picks its middle part by mode: one resource for search and
            ' another for replace.
            MsgBox(GetExcelItem(466658) & IIf(searchOnly, GetExcelItem(274330), ResourceLoader.StringResources.GetString(466706)) & ResourceLoader.StringResources.GetString(44248), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
            Me.Refresh()
        Catch ex As Exception
            ' Any exception in the run, including from Excel's automation calls, ends it here with
            ' `MsgErr`'s error report.
            ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
