' Runs a find or replace pass over the files in a chosen folder that
' ExcelHelper.FilterExcelFileName keeps, and writes one row per hit to a log sheet in the active
' workbook. The handler validates the source folder, the target folder, the sheet and range
' filters and the find/replace grid before it touches any file. It then prepares the log sheet and
' collects the files. Each workbook that is not already open is opened, and its worksheets are
' filtered and searched for every find term with Range.Find and FindNext. Each hit is logged with
' its address, a hyperlink, its value and its formula, and in replace mode the new value as well.
' Excel alerts, link prompts and screen updating stay off during the loop and are restored after
' it or when _isClosing is seen.
Imports Microsoft.Win32
Imports System.IO
Imports ExcelTools
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ExcelToolForm2
    Inherits Form

    ''' <summary>
    ''' Serves as the handler for both the find and the replace button. sender.Name is resolved late
    ''' bound, so the sender must expose a Name member. Any exception from validation, file access
    ''' or Excel calls ends the run in the outer Catch and is reported through ExcelHelper.MsgErr.
    ''' </summary>
    Private Sub ProcessWorkbookSheets(sender As Object, e As EventArgs)
        Dim isFindMode As Boolean
        Dim foundCell As Excel.Range
        Dim firstAddress As String
        Dim logRow As Integer
        Dim cellValue As Object
        Dim searchRange As Excel.Range
        Dim lookAt As Integer
        Dim targetWorkbook, sourceWorkbook As Excel.Workbook
        Dim sheetName, tempText, folderPath As String
        Dim sameFolder As Boolean
        Dim findList, replaceList As List(Of String)
        Dim findText, replaceText As String
        Dim fileList As List(Of String)
        Dim workbookPath As String
        Dim openWorkbookNames As List(Of String)
        Dim rangeCheckResult As String
        Dim rowIndex, fileIndex, sheetIndex, findIndex As Integer
        Dim logSheet, currentSheet As Excel.Worksheet
        Dim matched, addedQuote, mergedAddedQuote As Boolean
        Dim parentSheet, mergedParentSheet As Excel.Worksheet
        Dim replaceRange, mergedReplaceRange, firstCell As Excel.Range
        Dim lookIn As Integer
        Dim fileArray As String()

        Try
            ' When no source folder is known, it is loaded once. If it is still empty, the form
            ' closes and the ZCTIP dialog is shown before returning, so no scan runs.
            If ExcelHelper.SourceFolder = "" Then
                ExcelHelper.LoadSourceFolder()
                If ExcelHelper.SourceFolder = "" Then
                    Me.Close()
                    Call New ZCTIP().ShowDialog()
                    Exit Sub
                End If
            End If
            If ExcelHelper.SourceFolder = "" Then Exit Sub

            ' Find mode is the default. Only a sender whose Name equals the GetExcelItem(465396)
            ' text switches to replace mode, and the user must then confirm it or the run is
            ' cancelled.
            isFindMode = True
            If sender.Name = GetExcelItem(465396) Then isFindMode = False

            If Not isFindMode Then
                If MsgBox(GetExcelItem(465718), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, GetExcelItem(3290)) = MsgBoxResult.No Then Exit Sub
            End If

            ' xlValues searches the cell values and xlFormulas searches the formula text. lookAt 1
            ' is xlWhole, where the whole cell must equal the term, and 2 is xlPart, where the
            ' term may appear anywhere. The same numbers go to Range.Find and Replace and are
            ' tested again in the merged-cell fallback.
            lookIn = Excel.XlFindLookIn.xlValues
            If DUO_RadioButton2.Checked Then lookIn = Excel.XlFindLookIn.xlFormulas
            ' Row 1 holds the headers. Every logged event increments logRow before writing, so the
            ' first entry lands in row 2.
            logRow = 1
            searchRange = Nothing
            If DUO_PP.Checked Then
                lookAt = 1
            Else
                lookAt = 2
            End If
            sheetName = ""
            tempText = ""

            ' The trimmed path must exist. It is saved with WriteSetting before the
            ' GetExcelItem(17706) text is appended, and that text is added only when it is
            ' missing, so it is never doubled.
            folderPath = Trim(DuoFilePath.Text)
            If folderPath = "" OrElse Not Directory.Exists(folderPath) Then
                MsgBox(GetExcelItem(465830), MsgBoxStyle.Critical, GetExcelItem(3290))
                Exit Sub
            End If
            ExcelHelper.WriteSetting(GetExcelItem(465564), folderPath)
            If Not folderPath.EndsWith(GetExcelItem(17706)) Then folderPath = folderPath & GetExcelItem(17706)

            ' An Excel instance with no workbooks gets a new one, so an active workbook always
            ' exists to hold the log. When the active workbook sits in the scanned folder,
            ' sameFolder is True and the hyperlinks use the bare workbook name instead of the full
            ' path.
            If ExcelHelper.ExcelApp.Workbooks.Count = 0 Then ExcelHelper.ExcelApp.Workbooks.Add()
            targetWorkbook = ExcelHelper.ExcelApp.ActiveWorkbook
            sameFolder = CBool(IIf(ExcelHelper.GetDirectoryPath(targetWorkbook.FullName) = folderPath, True, False))

            ' Name filtering (DUO_sheetR3) compares sheet names with DUO_TextBox1, so an empty
            ' name box is rejected up front.
            If DUO_sheetR3.Checked AndAlso DUO_TextBox1.Text = "" Then
                MsgBox(GetExcelItem(465880), MsgBoxStyle.Information, GetExcelItem(3290))
                DUO_TextBox1.Focus()
                Exit Sub
            End If

            ' A custom range is checked before any file is opened. It must be non-empty, at most
            ' 256 characters, and ResolveReference against the active workbook must return neither
            ' "" nor the 465598 text. Each failure shows a message, focuses the box and aborts.
            If DUO_RangeR2.Checked Then
                tempText = Trim(DUO_TextBox2.Text)
                If tempText = "" Then
                    MsgBox(GetExcelItem(465926), MsgBoxStyle.Information, GetExcelItem(3290))
                    DUO_TextBox2.Focus()
                    Exit Sub
                End If
                If Len(tempText) > 256 Then
                    MsgBox(GetExcelItem(465996), MsgBoxStyle.Information, GetExcelItem(3290))
                    DUO_TextBox2.Focus()
                    Exit Sub
                End If
                rangeCheckResult = OfficeTools.OfficeHelper.ResolveReference(targetWorkbook, tempText)
                If rangeCheckResult = "" Then
                    MsgBox(GetExcelItem(466038), MsgBoxStyle.Information, GetExcelItem(3290))
                    DUO_TextBox2.Focus()
                    Exit Sub
                End If
                If rangeCheckResult = GetExcelItem(465598) Then
                    MsgBox(GetExcelItem(466086), MsgBoxStyle.Information, GetExcelItem(3290))
                    DUO_TextBox2.Focus()
                    Exit Sub
                End If
            End If

            ' Builds parallel lists from grid columns 0 and 1. A row whose find cell is empty,
            ' including a Nothing value, which CStr keeps as Nothing and VB compares equal to "",
            ' is skipped in both lists. This keeps index i of findList paired with index i of
            ' replaceList.
            findList = New List(Of String)
            replaceList = New List(Of String)
            With DataGridView1
                If .Rows.Count > 0 Then
                    For rowIndex = 0 To .Rows.Count - 1
                        findText = CStr(DataGridView1.Item(0, rowIndex).Value)
                        replaceText = CStr(DataGridView1.Item(1, rowIndex).Value)
                        If findText <> "" Then
                            findList.Add(findText)
                            replaceList.Add(replaceText)
                        End If
                    Next
                End If
            End With

            If findList.Count = 0 Then
                MsgBox(GetExcelItem(466964), MsgBoxStyle.Information, GetExcelItem(3290))
                Exit Sub
            End If

            ' Each empty replacement asks for confirmation separately. A No to any of them cancels
            ' the whole run, while Yes moves on to the next one.
            If Not isFindMode Then
                For Each tempText In replaceList
                    If tempText = "" Then
                        If MsgBox(GetExcelItem(467010), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, GetExcelItem(3290)) = MsgBoxResult.No Then Exit Sub
                    End If
                Next
            End If

            ' The active sheet is reused as the log when its UsedRange address equals the 29028
            ' text, or when its name and its headers in columns 1, 3 and 4 match the log layout.
            ' Each header cell must also pass a TypeName test. Otherwise a new sheet is inserted
            ' before the first sheet.
            If targetWorkbook.ActiveSheet.UsedRange.Address = GetExcelItem(29028) Then
                logSheet = targetWorkbook.ActiveSheet
            Else
                With targetWorkbook.ActiveSheet
                    If .Name = GetExcelItem(283482) And (TypeName(.Cells(1, 1)) = GetExcelItem(11418) AndAlso .Cells(1, 1).Value = GetExcelItem(17194)) And (TypeName(.Cells(1, 3)) = GetExcelItem(11418) AndAlso .Cells(1, 3).Value = GetExcelItem(17182)) And (TypeName(.Cells(1, 4)) = GetExcelItem(11418) AndAlso .Cells(1, 4).Value = GetExcelItem(328994)) Then
                        logSheet = targetWorkbook.ActiveSheet
                    Else
                        logSheet = targetWorkbook.Sheets.Add(targetWorkbook.Sheets(1))
                    End If
                End With
            End If

            With logSheet
                ' Renaming fails when another sheet already has that name. The error is swallowed
                ' and the sheet keeps its current name.
                Try
                    .Name = GetExcelItem(283482)
                Catch ex As Exception
                End Try
                ' ClearContents empties a reused log while keeping its formatting. The column 7
                ' header and width are set only in replace mode, because only replace mode writes
                ' new values there.
                .Cells.ClearContents()
                .Cells(1, 1).Value = GetExcelItem(17194)
                .Cells(1, 2).Value = GetExcelItem(466372)
                .Cells(1, 3).Value = GetExcelItem(17182)
                .Cells(1, 4).Value = GetExcelItem(328994)
                .Cells(1, 5).Value = GetExcelItem(172744)
                .Cells(1, 6).Value = GetExcelItem(273746)
                If Not isFindMode Then .Cells(1, 7).Value = GetExcelItem(466386)
                .Cells.Font.Name = GetExcelItem(2690)
                .Cells.Font.Size = 9
                .Cells.ShrinkToFit = True
                .Rows(GetExcelItem(123228)).HorizontalAlignment = Excel.Constants.xlCenter
                .Rows.RowHeight = 18
                .Columns(1).ColumnWidth = 30
                .Columns(2).ColumnWidth = 30
                .Columns(3).ColumnWidth = 22
                .Columns(4).ColumnWidth = 7
                .Columns(5).ColumnWidth = 25
                .Columns(6).ColumnWidth = 20
                If Not isFindMode Then .Columns(7).ColumnWidth = 25
                ' Splitting at row 1 and freezing panes keeps the header row in view. A freeze
                ' failure is ignored.
                ExcelHelper.ExcelApp.ActiveWindow.SplitRow = 1
                ExcelHelper.ExcelApp.ScreenUpdating = True
                Try
                    ExcelHelper.ExcelApp.ActiveWindow.FreezePanes = True
                Catch ex As Exception
                End Try
            End With

            ' DUO_ChildDir chooses between scanning the top level only and scanning all
            ' subdirectories. The IIf result comes back as Object and is cast back to
            ' SearchOption.
            fileArray = My.Computer.FileSystem.GetFiles(folderPath, CType(IIf(Not DUO_ChildDir.Checked, FileIO.SearchOption.SearchTopLevelOnly, FileIO.SearchOption.SearchAllSubDirectories), FileIO.SearchOption)).ToArray()
            fileList = New List(Of String)
            For Each tempText In fileArray
                ' FilterExcelFileName returns an empty string for files that are not scanned.
                tempText = ExcelHelper.FilterExcelFileName(tempText)
                If tempText <> "" Then fileList.Add(tempText)
            Next
            ' When no file passes the filter, the run ends quietly and leaves the freshly prepared
            ' log sheet in place.
            If fileList.Count = 0 Then Exit Sub

            ' The three Excel settings switched off here are switched back on after the loop or on
            ' an _isClosing exit. SetModeControlsEnabled(True) is paired with the False call at
            ' the end. The progress bar advances once per file up to the file count.
            ExcelHelper.ExcelApp.DisplayAlerts = False
            ExcelHelper.ExcelApp.AskToUpdateLinks = False
            ExcelHelper.ExcelApp.ScreenUpdating = False
            SetModeControlsEnabled(True)
            DUO_ProgressBar1.Value = 0
            DUO_ProgressBar1.Maximum = fileList.Count
            workbookPath = ""
            ' A snapshot of the open workbook names, taken once, decides for each file whether to
            ' open it and whether to close it afterwards. Matching is by the last path segment, so
            ' an open workbook with the same file name is reused instead of opening the file.
            openWorkbookNames = ExcelHelper.GetWorkbookNames()

            For fileIndex = 0 To fileList.Count - 1
                ' ExcelHelper.State carries the current path. It is read back with CStr for both
                ' the open decision and the close decision.
                ExcelHelper.State = fileList(fileIndex)
                If Not openWorkbookNames.Contains(ExcelHelper.GetLastPathSegment(CStr(ExcelHelper.State))) Then
                    ExcelHelper.IsSheetBlank(ExcelHelper.ExcelApp.ActiveSheet, True)
                    sourceWorkbook = ExcelHelper.ExcelApp.Workbooks.Open(CStr(ExcelHelper.State), False)
                Else
                    sourceWorkbook = ExcelHelper.ExcelApp.Workbooks(ExcelHelper.GetLastPathSegment(CStr(ExcelHelper.State)))
                End If
                ' Toggling TopMost brings the form briefly to the front. DoEvents then lets a
                ' pending close set _isClosing, which restores the Excel settings and leaves at
                ' once.
                Me.TopMost = True
                Me.Refresh()
                Me.TopMost = False
                workbookPath = sourceWorkbook.Path
                DUO_ProgressBar1.Value += 1
                DuoStatusLabel1.Text = GetExcelItem(92496) & sourceWorkbook.Name
                DuoStatusLabel2.Text = GetExcelItem(158626) & workbookPath
                Application.DoEvents()
                If _isClosing Then
                    ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelHelper.ExcelApp.AskToUpdateLinks = True
                    Exit Sub
                End If

                ' Sheets are walked by 1-based index. The log sheet itself is skipped when its own
                ' workbook is scanned, matched by workbook name and sheet name.
                For sheetIndex = 1 To sourceWorkbook.Worksheets.Count
                    currentSheet = sourceWorkbook.Worksheets(sheetIndex)
                    sheetName = currentSheet.Name
                    If Not (sourceWorkbook.Name = logSheet.Parent.Name AndAlso currentSheet.Name = logSheet.Name) Then
                        ' DUO_sheetR2 keeps only the sheet whose position equals DUO_N1.
                        ' DUO_sheetR3 filters by name, as a substring when DUO_MH is checked and
                        ' as an exact match otherwise. For example, with "Q1" as the filter, "Q1
                        ' Sales" passes only with DUO_MH checked.
                        If DUO_sheetR2.Checked Then
                            If sheetIndex <> DUO_N1.Value Then Continue For
                        End If
                        If DUO_sheetR3.Checked Then
                            If DUO_MH.Checked Then
                                If InStr(sheetName, DUO_TextBox1.Text) <= 0 Then Continue For
                            Else
                                If sheetName <> DUO_TextBox1.Text Then Continue For
                            End If
                        End If

                        DuoStatusLabel1.Text = GetExcelItem(92496) & sourceWorkbook.Name & GetExcelItem(466400) & sheetName
                        DuoStatusLabel2.Text = GetExcelItem(158626) & workbookPath
                        Me.Refresh()
                        Application.DoEvents()
                        If _isClosing Then
                            ExcelHelper.ExcelApp.ScreenUpdating = True
                            ExcelHelper.ExcelApp.DisplayAlerts = True
                            ExcelHelper.ExcelApp.AskToUpdateLinks = True
                            Exit Sub
                        End If

                        ' In replace mode a sheet with protected contents is not searched. Instead
                        ' a row is logged with the workbook, path, sheet and a note in column 5,
                        ' shown in red through ColorIndex 3.
                        If Not isFindMode Then
                            If currentSheet.ProtectContents Then
                                logRow += 1
                                With logSheet
                                    .Cells(logRow, 1).Value = sourceWorkbook.Name
                                    .Cells(logRow, 2).Value = workbookPath
                                    .Cells(logRow, 3).Value = sheetName
                                    .Cells(logRow, 5).Value = GetExcelItem(466414)
                                    .Cells(logRow, 5).Font.ColorIndex = 3
                                    Continue For
                                End With
                            End If
                        End If

                        ' The search covers either the used range or the typed address. If Range
                        ' throws for this sheet, a red note row is logged and the sheet is
                        ' skipped.
                        If DUO_RangeR1.Checked Then
                            searchRange = currentSheet.UsedRange
                        Else
                            Try
                                searchRange = currentSheet.Range(DUO_TextBox2.Text)
                            Catch ex As Exception
                                logRow += 1
                                With logSheet
                                    .Cells(logRow, 1).Value = sourceWorkbook.Name
                                    .Cells(logRow, 2).Value = workbookPath
                                    .Cells(logRow, 3).Value = sheetName
                                    .Cells(logRow, 5).Value = GetExcelItem(467074)
                                    .Cells(logRow, 5).Font.ColorIndex = 3
                                    Continue For
                                End With
                            End Try
                        End If

                        With searchRange
                            ' Find without an After argument starts after the range's top-left
                            ' cell, and FindNext continues from the last hit. The loop stops when
                            ' the search returns Nothing or wraps back to firstAddress, so each
                            ' matching cell is logged once per term.
                            For findIndex = 0 To findList.Count - 1
                                findText = findList(findIndex)
                                replaceText = replaceList(findIndex)
                                foundCell = .Find(findText, , lookIn, lookAt, , Excel.XlSearchDirection.xlNext)
                                If Not foundCell Is Nothing Then
                                    firstAddress = foundCell.Address
                                    Do
                                        logRow += 1
                                        With logSheet
                                            ' Error values are logged as the 466502 text.
                                            ' Address(False, False) gives a relative address such
                                            ' as B7.
                                            cellValue = foundCell.Value
                                            If ExcelToolbox.ToolboxModule.IsErrorValue(cellValue) Then cellValue = GetExcelItem(466502)
                                            .Cells(logRow, 1).Value = sourceWorkbook.Name
                                            .Cells(logRow, 2).Value = workbookPath
                                            .Cells(logRow, 3).Value = sheetName
                                            .Cells(logRow, 4).Value = foundCell.Address(False, False)
                                            Try
                                                ' The hyperlink points at the workbook name or its
                                                ' full path, depending on sameFolder, with a
                                                ' sub-address built from the sheet name and the cell
                                                ' address. A failure is ignored so the log row is
                                                ' still written.
                                                logSheet.Hyperlinks.Add(.Cells(logRow, 4), CStr(IIf(sameFolder, sourceWorkbook.Name, sourceWorkbook.FullName)), GetExcelItem(19512) & currentSheet.Name & GetExcelItem(402430) & foundCell.Address(False, False), , foundCell.Address(False, False))
                                            Catch ex As Exception
                                            End Try
                                            .Cells(logRow, 5).Value = ExcelToolbox.ToolboxModule.GetObjectValue(cellValue)
                                            ' Only when the formula text begins with the 5196 text
                                            ' is it copied to column 6, prefixed with the 19512
                                            ' text.
                                            tempText = CStr(foundCell.Formula)
                                            If Strings.Left(tempText, 1) = GetExcelItem(5196) Then
                                                .Cells(logRow, 6).Value = GetExcelItem(19512) & tempText
                                            End If
                                            If Not isFindMode Then
                                                addedQuote = False
                                                parentSheet = foundCell.Parent
                                                ' The union forms a two-cell range, the found cell
                                                ' plus the sheet's bottom-right cell, and
                                                ' Range.Replace runs on that range rather than on
                                                ' foundCell alone.
                                                replaceRange = ExcelHelper.ExcelApp.Union(foundCell, currentSheet.Cells(parentSheet.Rows.Count, parentSheet.Columns.Count))
                                                ' There are three cases. A formula search on a
                                                ' formula cell runs Replace with the chosen lookAt.
                                                ' A whole-cell value match writes replaceText
                                                ' directly through GetObjectValue. A partial value
                                                ' match first prefixes the cell with the 19512 text,
                                                ' sets addedQuote, then runs Replace with xlPart.
                                                If lookIn = Excel.XlFindLookIn.xlFormulas AndAlso tempText.StartsWith(GetExcelItem(5196)) Then
                                                    replaceRange.Replace(findText, replaceText, lookAt)
                                                Else
                                                    If lookAt = 1 Then
                                                        foundCell.Value = ExcelToolbox.ToolboxModule.GetObjectValue(replaceText)
                                                    Else
                                                        foundCell.Value = GetExcelItem(19512) & foundCell.Value
                                                        addedQuote = True
                                                        replaceRange.Replace(findText, replaceText, Excel.XlLookAt.xlPart)
                                                    End If
                                                End If
                                                ' For example, with a cell holding abc, the term b
                                                ' and the replacement x, the cell becomes axc after
                                                ' Replace. The 19512 prefix is stripped from the
                                                ' read-back value if it is still there, and the
                                                ' result is written back to the cell and to column
                                                ' 7.
                                                cellValue = foundCell.Value
                                                If addedQuote AndAlso CStr(cellValue).StartsWith(GetExcelItem(19512)) Then
                                                    cellValue = Strings.Right(CStr(cellValue), Len(cellValue) - 1)
                                                End If
                                                If ExcelToolbox.ToolboxModule.IsErrorValue(cellValue) Then cellValue = GetExcelItem(466502)
                                                cellValue = ExcelToolbox.ToolboxModule.GetObjectValue(cellValue)
                                                If addedQuote Then foundCell.Value = cellValue
                                                .Cells(logRow, 7).Value = cellValue
                                            End If
                                        End With
                                        ' FindNext continues from the current hit.
                                        foundCell = .FindNext(foundCell)
                                    Loop While Not foundCell Is Nothing AndAlso foundCell.Address <> firstAddress
                                Else
                                    ' When Find returns nothing, a merged first cell whose address
                                    ' equals the 8260 text is tested by hand instead. Range.Find
                                    ' starts after that top-left cell.
                                    If searchRange.Areas(1).Cells(1).Address(False, False) = GetExcelItem(8260) Then
                                        firstCell = searchRange.Areas(1).Cells(1)
                                        If firstCell.MergeCells Then
                                            matched = False
                                            ' With xlValues, an empty merged cell never matches.
                                            ' lookAt 1 needs equal text and 2 needs a substring,
                                            ' tested with String.Contains. For example, "Total
                                            ' East" matches "East" only with lookAt 2. With
                                            ' xlFormulas, the Formula text is compared the same
                                            ' way.
                                            If lookIn = Excel.XlFindLookIn.xlValues Then
                                                If Not firstCell.Value Is Nothing Then
                                                    If lookAt = 1 Then
                                                        If CStr(firstCell.Value) = findText Then matched = True
                                                    End If
                                                    If lookAt = 2 Then
                                                        If CStr(firstCell.Value).Contains(findText) Then matched = True
                                                    End If
                                                End If
                                            End If
                                            If lookIn = Excel.XlFindLookIn.xlFormulas Then
                                                If lookAt = 1 Then
                                                    If firstCell.Formula = findText Then matched = True
                                                End If
                                                If lookAt = 2 Then
                                                    If firstCell.Formula.Contains(findText) Then matched = True
                                                End If
                                            End If
                                            ' Logging and replacement repeat the main loop using
                                            ' the merged* variables. This branch runs at most once
                                            ' per term, since it has no FindNext.
                                            If matched Then
                                                logRow += 1
                                                foundCell = firstCell
                                                With logSheet
                                                    cellValue = foundCell.Value
                                                    If ExcelToolbox.ToolboxModule.IsErrorValue(cellValue) Then cellValue = GetExcelItem(466502)
                                                    .Cells(logRow, 1).Value = sourceWorkbook.Name
                                                    .Cells(logRow, 2).Value = workbookPath
                                                    .Cells(logRow, 3).Value = sheetName
                                                    .Cells(logRow, 4).Value = foundCell.Address(False, False)
                                                    Try
                                                        logSheet.Hyperlinks.Add(.Cells(logRow, 4), CStr(IIf(sameFolder, sourceWorkbook.Name, sourceWorkbook.FullName)), GetExcelItem(19512) & currentSheet.Name & GetExcelItem(402430) & foundCell.Address(False, False), , foundCell.Address(False, False))
                                                    Catch ex As Exception
                                                    End Try
                                                    .Cells(logRow, 5).Value = ExcelToolbox.ToolboxModule.GetObjectValue(cellValue)
                                                    tempText = CStr(foundCell.Formula)
                                                    If Strings.Left(tempText, 1) = GetExcelItem(5196) Then
                                                        .Cells(logRow, 6).Value = GetExcelItem(19512) & tempText
                                                    End If
                                                    If Not isFindMode Then
                                                        mergedAddedQuote = False
                                                        mergedParentSheet = foundCell.Parent
                                                        mergedReplaceRange = ExcelHelper.ExcelApp.Union(foundCell, currentSheet.Cells(mergedParentSheet.Rows.Count, mergedParentSheet.Columns.Count))
                                                        If lookIn = Excel.XlFindLookIn.xlFormulas AndAlso tempText.StartsWith(GetExcelItem(5196)) Then
                                                            mergedReplaceRange.Replace(findText, replaceText, lookAt)
                                                        Else
                                                            If lookAt = 1 Then
                                                                foundCell.Value = ExcelToolbox.ToolboxModule.GetObjectValue(replaceText)
                                                            Else
                                                                foundCell.Value = GetExcelItem(19512) & foundCell.Value
                                                                mergedAddedQuote = True
                                                                mergedReplaceRange.Replace(findText, replaceText, Excel.XlLookAt.xlPart)
                                                            End If
                                                        End If
                                                        cellValue = foundCell.Value
                                                        If mergedAddedQuote AndAlso CStr(cellValue).StartsWith(GetExcelItem(19512)) Then
                                                            cellValue = Strings.Right(CStr(cellValue), Len(cellValue) - 1)
                                                        End If
                                                        If ExcelToolbox.ToolboxModule.IsErrorValue(cellValue) Then cellValue = GetExcelItem(466502)
                                                        cellValue = ExcelToolbox.ToolboxModule.GetObjectValue(cellValue)
                                                        If mergedAddedQuote Then foundCell.Value = cellValue
                                                        .Cells(logRow, 7).Value = cellValue
                                                    End If
                                                End With
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                        End With
                    End If
                Next

                ' Only workbooks this run opened are closed. They are saved only in replace
                ' mode; find mode leaves the files as they were.
                If Not openWorkbookNames.Contains(ExcelHelper.GetLastPathSegment(CStr(ExcelHelper.State))) Then
                    ' Close(True) saves the changes from replace mode and Close(False) discards
                    ' everything. Workbooks in the snapshot stay open either way.
                    sourceWorkbook.Close(Not isFindMode)
                End If
            Next

            ' Restores the Excel settings and the mode controls, then reports completion. The
            ' message is built from the 466658 text, a mode-specific text and the 44248 text.
            ExcelHelper.ExcelApp.ScreenUpdating = True
            ExcelHelper.ExcelApp.AskToUpdateLinks = True
            ExcelHelper.ExcelApp.DisplayAlerts = True
            SetModeControlsEnabled(False)
            DuoStatusLabel1.Text = ""
            Me.Activate()
            MsgBox(GetExcelItem(466658) & IIf(isFindMode, GetExcelItem(274330), GetExcelItem(466706)) & GetExcelItem(44248), MsgBoxStyle.Information, GetExcelItem(3290))
            Me.Refresh()
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
