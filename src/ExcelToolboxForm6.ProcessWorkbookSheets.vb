' Splits the active worksheet into separate workbooks, one for each distinct value in a chosen key
' column, using options read from this form's controls. The routine checks the row and column
' settings and asks for a target folder. It then reads the title, data and footer blocks into
' arrays, one range read each, and also captures row heights and column widths when those are to
' be kept. Data-row numbers are grouped by key text in a dictionary, and the user confirms the
' count. For each group it fills a one-sheet workbook from the arrays and hands it to
' ExportWorkbook, checking _initialized after each DoEvents so the run can stop midway.
Imports ExcelTools
Imports Microsoft.Office.Interop
Imports System.IO

Partial Public Class ExcelToolboxForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one new workbook per distinct value in the key column of the active sheet. Title rows
    ''' are copied to the top of each book, then that value's data rows, then the footer rows, each
    ''' taking the source formats if chosen. Every early exit clears JdLabel. Any exception is
    ''' caught below and ends in ExcelHelper.MsgErr.
    ''' </summary>
    Private Sub ProcessWorkbookSheets(sender As Object, e As EventArgs)
        Dim activeBook As Excel.Workbook
        Dim sourceSheet As Excel.Worksheet
        Dim useCustomName As Boolean
        Dim includeKeyColumn As Boolean
        Dim lastRow As Integer
        Dim lastColumn As Integer
        Dim headerStart As Integer
        Dim headerEnd As Integer
        Dim footerStart As Integer
        Dim hasFooter As Integer
        Dim saveAsXlsx As Boolean
        Dim appendToExisting As Boolean
        Dim keepColumnWidths As Boolean
        Dim skipTitlesOnAppend As Boolean
        Dim keepFormats As Boolean
        Dim keepPageSetup As Boolean
        Dim dataStartRow As Integer
        Dim targetFolder As String
        Dim folderDialog As FolderBrowserDialog
        Dim headerValues As Object(,)
        Dim dataValues As Object(,)
        Dim footerValues As Object(,)
        Dim columnWidths As List(Of Double)
        Dim headerRange As Excel.Range
        Dim footerRange As Excel.Range
        Dim firstDataRow As Excel.Range
        Dim showGridlines As Boolean
        Dim headerHeights As List(Of Double)
        Dim footerHeights As List(Of Double)
        Dim dataRowHeight As Double
        Dim headerRowCount As Integer
        Dim footerRowCount As Integer
        Dim groupRowCount As Integer
        Dim headerRows As Integer
        Dim footerRows As Integer
        Dim keyCell As Object
        Dim keyText As String
        Dim groups As Dictionary(Of String, String)
        Dim newBook As Excel.Workbook
        Dim newSheet As Excel.Worksheet
        Dim rowIndexes As String()
        Dim sourceRow As Integer
        Dim targetRange As Excel.Range
        Dim fileName As String
        Dim startTime As DateTime
        Dim overwriteAsked As Boolean
        Dim bookCount As Integer
        Dim sheet As Excel.Worksheet
        Dim groupKey As String
        Dim targetSheet As Excel.Worksheet
        Dim groupValues As Object(,)
        Dim bookName As String
        Dim keyColumn As Integer
        Dim sheetsInNewBook As Integer

        Try
            ' If no source folder is known, it tries to load one once. If it is still empty, the
            ' form closes and the ZCTIP dialog is shown instead of running the split.
            If ExcelHelper.SourceFolder = "" Then
                ExcelTools.ExcelHelper.LoadSourceFolder()
                If ExcelHelper.SourceFolder = "" Then
                    Me.Close()
                    Call New ZCTIP().ShowDialog()
                    Exit Sub
                End If
            End If
            If ExcelHelper.SourceFolder = "" Then Exit Sub
            If ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub

            activeBook = ExcelHelper.ExcelApp.ActiveWorkbook
            sourceSheet = ExcelHelper.ExcelApp.ActiveSheet
            bookName = Trim(activeBook.Name)
            ' The custom-name option needs a stored setting. The run refuses to start while that
            ' setting reads back as an empty string.
            useCustomName = KS_radioZDY.Checked
            If useCustomName Then
                If CStr(ExcelHelper.ReadSetting(GetLocalizedText(17394))) = "" Then
                    MsgBox(GetLocalizedText(495302), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(53016))
                    Exit Sub
                End If
            End If
            includeKeyColumn = FgbzCheckBox.Checked
            JdLabel.Text = CStr(GetLocalizedText(496510))
            ' DoEvents lets the label repaint and other form events run. _initialized is read
            ' right after, and when it is set the run restores Excel's screen updating, alerts and
            ' link prompts and exits. The same check is repeated at each later DoEvents.
            Application.DoEvents()
            If _initialized Then
                JdLabel.Text = ""
                ExcelHelper.ExcelApp.ScreenUpdating = True
                ExcelHelper.ExcelApp.DisplayAlerts = True
                ExcelHelper.ExcelApp.AskToUpdateLinks = True
                Exit Sub
            End If

            ' Row 3 is the smallest last row allowed, so a sheet with fewer than three used rows
            ' is rejected before any option is read.
            lastRow = ExcelHelper.GetLastRow(sourceSheet, 0)
            lastColumn = ExcelHelper.GetLastColumn(sourceSheet)
            If lastRow < 3 Then
                JdLabel.Text = ""
                MsgBox(ResourceStrings.StringTable.GetString(496532), MsgBoxStyle.Information, GetLocalizedText(3290))
                Exit Sub
            End If

            ' Title rows are taken from the two spin boxes only while KS_TopBT is checked.
            ' Otherwise both ends are 0, and 0 later means no title block.
            headerStart = CInt(QuickFirstUpDown.Text)
            headerEnd = CInt(QuickSecondUpDown.Text)
            If Not KS_TopBT.Checked Then
                headerStart = 0
                headerEnd = 0
            End If
            footerStart = CInt(QuickColumnsUpDown.Text)
            ' CInt of a Boolean gives -1 for True and 0 for False, so later tests compare
            ' hasFooter with 0 rather than with 1.
            hasFooter = CInt(BottomEnabledBox.Checked)
            saveAsXlsx = XlsxRadio2.Checked
            appendToExisting = KS_chkADD.Checked
            keepColumnWidths = MhgsCheckBox.Checked
            skipTitlesOnAppend = KS_chkDotAddBT.Checked
            keepFormats = GsCheckBox.Checked
            keepPageSetup = JcymCheckBox.Checked
            dataStartRow = CInt(CountUpDown.Text)

            ' Data must start below the last title row. With titles in rows 1 to 2, a data start
            ' of 2 is refused and 3 is accepted.
            If dataStartRow <= headerEnd Then
                JdLabel.Text = ""
                MsgBox(GetLocalizedText(496580), MsgBoxStyle.Information, GetLocalizedText(53016))
                CountUpDown.Focus()
                Exit Sub
            End If
            ' Data must start at least two rows before the sheet's last row. For example, with
            ' lastRow 10 the highest accepted start is 8.
            If dataStartRow + 1 >= lastRow Then
                JdLabel.Text = ""
                MsgBox(ResourceStrings.StringTable.GetString(496616), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                KS_cCOL.Focus()
                Exit Sub
            End If
            ' When a footer is used it must begin after the data start row. Otherwise the data
            ' block would be empty or overlap the footer.
            If hasFooter <> 0 Then
                If footerStart <= dataStartRow Then
                    JdLabel.Text = ""
                    MsgBox(GetLocalizedText(496664), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(53016))
                    Exit Sub
                End If
            End If

            ' ParseColumnIndex turns the typed key column into a number, and 0 is treated as
            ' unreadable. The index must also lie within the used columns, because it is later
            ' read straight out of the data array.
            keyColumn = ExcelHelper.ParseColumnIndex(KS_cCOL.Text)
            If keyColumn = 0 Then
                JdLabel.Text = ""
                MsgBox(GetLocalizedText(495362), MsgBoxStyle.Information, GetLocalizedText(3290))
                KS_cCOL.Focus()
                Exit Sub
            End If
            If keyColumn > lastColumn Then
                JdLabel.Text = ""
                MsgBox(ResourceStrings.StringTable.GetString(496714), MsgBoxStyle.Information, GetLocalizedText(3290))
                KS_cCOL.Focus()
                Exit Sub
            End If

            ' A used range that comes within ten rows (or, below, ten columns) of the sheet's
            ' limit triggers a Yes/No prompt. Answering Yes closes the form and stops; No
            ' continues.
            If lastRow >= sourceSheet.Rows.Count - 10 Then
                If MsgBox(ResourceStrings.StringTable.GetString(496770), MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    Me.Close()
                    JdLabel.Text = ""
                    Exit Sub
                End If
            End If
            If lastColumn >= sourceSheet.Columns.Count - 10 Then
                If MsgBox(GetLocalizedText(496858), MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    Me.Close()
                    JdLabel.Text = ""
                    Exit Sub
                End If
            End If

            ' The form is hidden while the folder dialog is open and shown again afterwards. If
            ' the dialog is cancelled, targetFolder stays empty and file names are built with no
            ' folder in front.
            Me.Hide()
            targetFolder = ""
            folderDialog = New FolderBrowserDialog
            folderDialog.Description = CStr(GetLocalizedText(496944))
            If ExcelHelper.ExcelApp.ActiveWorkbook.Path <> "" Then
                folderDialog.SelectedPath = ExcelHelper.ExcelApp.ActiveWorkbook.Path
            End If
            folderDialog.ShowNewFolderButton = True
            If folderDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                targetFolder = folderDialog.SelectedPath
                ' The folder path is made to end with the string-table separator, so a file name
                ' can be appended to it directly.
                If Strings.Right(targetFolder, 1) <> CStr(GetLocalizedText(17706)) Then
                    targetFolder = targetFolder & ResourceStrings.StringTable.GetString(17706)
                End If
                My.Computer.FileSystem.CurrentDirectory = targetFolder
            End If
            Me.Show()
            ' Range.Value on a single cell returns a scalar instead of an array. Widening to at
            ' least two columns keeps every block read below an Object(,), as UBound and the
            ' indexing later expect.
            If lastColumn = 1 Then lastColumn = 2

            headerValues = Nothing
            dataValues = Nothing
            footerValues = Nothing
            JdLabel.Text = CStr(GetLocalizedText(496976))
            Application.DoEvents()
            If _initialized Then
                JdLabel.Text = ""
                ExcelHelper.ExcelApp.ScreenUpdating = True
                ExcelHelper.ExcelApp.DisplayAlerts = True
                ExcelHelper.ExcelApp.AskToUpdateLinks = True
                Exit Sub
            End If

            columnWidths = New List(Of Double)
            headerRange = Nothing
            footerRange = Nothing
            firstDataRow = Nothing
            showGridlines = True
            headerHeights = New List(Of Double)
            footerHeights = New List(Of Double)
            dataRowHeight = 0
            sheet = sourceSheet
            ' The source window's gridline setting is captured here and applied to each new book's
            ' window later.
            showGridlines = ExcelHelper.ExcelApp.ActiveWindow.DisplayGridlines

            ' Column widths are read through late-bound CallByName, using a property name from the
            ' string table. One entry is stored per column, in order, and they are indexed later
            ' as columnNumber - 1.
            If keepColumnWidths Then
                For columnNumber As Integer = 1 To lastColumn
                    columnWidths.Add(CDbl(CallByName(sheet.Columns(columnNumber), ResourceStrings.StringTable.GetString(9766), CallType.Get)))
                Next
            End If

            ' headerStart > 0 only when titles are enabled. The title range, its per-row heights
            ' and its values are captured together so the list and array line up row for row.
            If headerStart > 0 Then
                headerRange = sheet.Range(sheet.Cells(headerStart, 1), sheet.Cells(headerEnd, lastColumn))
                For rowNumber As Integer = 1 To headerRange.Rows.Count
                    headerHeights.Add(CDbl(CallByName(headerRange.Rows(rowNumber), ResourceStrings.StringTable.GetString(7710), CallType.Get)))
                Next
                headerValues = headerRange.Value
            End If

            If hasFooter <> 0 Then
                ' A footer start beyond the last row leaves the footer unset, and the data block
                ' then runs to lastRow.
                If footerStart <= lastRow Then
                    footerRange = sheet.Range(sheet.Cells(footerStart, 1), sheet.Cells(lastRow, lastColumn))
                    For rowNumber As Integer = 1 To footerRange.Rows.Count
                        footerHeights.Add(CDbl(CallByName(footerRange.Rows(rowNumber), ResourceStrings.StringTable.GetString(7710), CallType.Get)))
                    Next
                    footerValues = footerRange.Value
                End If
            End If

            ' The data block stops just above the footer when one is set. For example, with data
            ' from row 5, a footer at 98 and lastRow 100, data covers rows 5 to 97 (93 rows) and
            ' the footer covers rows 98 to 100.
            If hasFooter = 0 Then
                dataValues = sheet.Range(sheet.Cells(dataStartRow, 1), sheet.Cells(lastRow, lastColumn)).Value
            ElseIf footerStart > lastRow Then
                dataValues = sheet.Range(sheet.Cells(dataStartRow, 1), sheet.Cells(lastRow, lastColumn)).Value
            Else
                dataValues = sheet.Range(sheet.Cells(dataStartRow, 1), sheet.Cells(footerStart - 1, lastColumn)).Value
            End If

            ' Only the first data row's format and height are captured. That one row is later
            ' pasted over every group's rows.
            If keepFormats Then
                firstDataRow = sheet.Range(sheet.Cells(dataStartRow, 1), sheet.Cells(dataStartRow, lastColumn))
                dataRowHeight = CDbl(CallByName(sheet.Rows(dataStartRow), ResourceStrings.StringTable.GetString(7710), CallType.Get))
            End If

            sheet = Nothing
            headerRowCount = 0
            footerRowCount = 0
            groupRowCount = 0
            ' Range.Value arrays are 1-based, so the upper bound of dimension 1 equals the number
            ' of rows read.
            If headerValues IsNot Nothing Then headerRowCount = UBound(headerValues, 1)
            If footerValues IsNot Nothing Then footerRowCount = UBound(footerValues, 1)
            headerRows = 0
            footerRows = 0

            If dataValues Is Nothing Then
                JdLabel.Text = ""
                MsgBox(ResourceStrings.StringTable.GetString(496998), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                Exit Sub
            End If

            keyCell = Nothing
            keyText = ""
            groups = New Dictionary(Of String, String)
            JdLabel.Text = ResourceStrings.StringTable.GetString(497042)
            Application.DoEvents()
            If _initialized Then
                JdLabel.Text = ""
                ExcelHelper.ExcelApp.ScreenUpdating = True
                ExcelHelper.ExcelApp.DisplayAlerts = True
                ExcelHelper.ExcelApp.AskToUpdateLinks = True
                Exit Sub
            End If

            SetOptionControlsEnabled(True)
            KS_ProgressBar1.Value = 0
            ' The progress bar counts data rows in this pass and switches to counting groups in
            ' the write pass. DoEvents runs every 50 rows to limit overhead.
            KS_ProgressBar1.Maximum = UBound(dataValues, 1)
            For rowIndex As Integer = 1 To UBound(dataValues, 1)
                KS_ProgressBar1.Value += 1
                If rowIndex Mod 50 = 0 Then Application.DoEvents()
                If _initialized Then
                    JdLabel.Text = ""
                    ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelHelper.ExcelApp.AskToUpdateLinks = True
                    Exit Sub
                End If
                ' The key is read from the in-memory array, where row 1 is dataStartRow on the
                ' sheet. An empty cell becomes the empty-string group, and all blank keys share
                ' one workbook.
                keyCell = dataValues(rowIndex, keyColumn)
                If keyCell IsNot Nothing Then
                    keyText = CStr(ExcelHelper.ConvertCellValue(keyCell, True))
                Else
                    keyText = ""
                End If
                ' Each group's value is a text list of array row numbers. The write loop splits it
                ' on commas, so the joining text appended here has to yield comma-separated
                ' numbers. For example, rows 1 and 3 with key A give one entry for A listing 1 and
                ' 3.
                If groups.Keys.Contains(keyText) Then
                    groups(keyText) = groups(keyText) & CStr(GetLocalizedText(12516)) & CStr(rowIndex)
                Else
                    groups(keyText) = CStr(rowIndex)
                End If
            Next

            ' The prompt shows the typed key column, the last row and the number of groups.
            ' Anything but Yes stops the run before any workbook is created.
            If MsgBox(String.Format(CStr(GetLocalizedText(497068)) & KS_cCOL.Text & ResourceStrings.StringTable.GetString(497108), lastRow, groups.Keys.Count), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, GetLocalizedText(3290)) <> MsgBoxResult.Yes Then
                JdLabel.Text = ""
                SetOptionControlsEnabled(False)
                Exit Sub
            End If

            newBook = Nothing
            newSheet = Nothing
            rowIndexes = Nothing
            sourceRow = 0
            targetRange = Nothing
            fileName = ""
            KS_ProgressBar1.Value = 0
            KS_ProgressBar1.Maximum = groups.Keys.Count
            ' Setting SheetsInNewWorkbook to 1 makes each Workbooks.Add produce exactly one sheet.
            ' The user's value is saved first and put back on the exits that follow.
            ExcelHelper.ExcelApp.ScreenUpdating = False
            ExcelHelper.ExcelApp.DisplayAlerts = False
            sheetsInNewBook = ExcelHelper.ExcelApp.SheetsInNewWorkbook
            ExcelHelper.ExcelApp.SheetsInNewWorkbook = 1
            JdLabel.Text = ResourceStrings.StringTable.GetString(497168)
            startTime = Now
            overwriteAsked = False
            bookCount = 0

            For Each groupKey In groups.Keys
                bookCount += 1
                JdLabel.Text = String.Format(CStr(GetLocalizedText(497190)), bookCount, ExcelHelper.FormatTimeSpan(Now.Subtract(startTime)))
                newBook = ExcelHelper.ExcelApp.Workbooks.Add()
                newSheet = newBook.Sheets(1)
                KS_ProgressBar1.Value = bookCount
                ' Toggling TopMost brings the progress form in front of the newly added workbook
                ' without leaving it pinned on top.
                Me.TopMost = True
                Me.Show()
                Me.TopMost = False
                Application.DoEvents()
                If _initialized Then
                    ' A stop during the write loop discards the half-built book unsaved and
                    ' returns focus to the source workbook.
                    newBook.Close(False)
                    CType(activeBook, Excel._Workbook).Activate()
                    ExcelHelper.ExcelApp.SheetsInNewWorkbook = sheetsInNewBook
                    JdLabel.Text = ""
                    ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelHelper.ExcelApp.AskToUpdateLinks = True
                    Exit Sub
                End If

                fileName = groupKey
                ' Worksheet Clean strips non-printing characters from the key. The string-table
                ' replacements that follow remove or swap characters before the key is used as a
                ' file name.
                fileName = ExcelHelper.ExcelApp.WorksheetFunction.Clean(fileName)
                fileName = Replace(fileName, CStr(GetLocalizedText(10220)), "")
                fileName = Replace(fileName, CStr(GetLocalizedText(64240)), "")
                fileName = Replace(fileName, CStr(GetLocalizedText(17706)), "")
                fileName = Replace(fileName, ResourceStrings.StringTable.GetString(4082), CStr(GetLocalizedText(104662)))
                fileName = Replace(fileName, ResourceStrings.StringTable.GetString(12522), CStr(GetLocalizedText(23786)))
                fileName = Replace(fileName, CStr(GetLocalizedText(21716)), ResourceStrings.StringTable.GetString(104668))
                fileName = Replace(fileName, ResourceStrings.StringTable.GetString(21722), CStr(GetLocalizedText(23792)))
                fileName = Replace(fileName, CStr(GetLocalizedText(21728)), "")
                fileName = Replace(fileName, ResourceStrings.StringTable.GetString(16586), ResourceStrings.StringTable.GetString(62698))
                fileName = Replace(fileName, CStr(GetLocalizedText(21734)), CStr(GetLocalizedText(62704)))
                fileName = Replace(fileName, CStr(GetLocalizedText(12510)), ResourceStrings.StringTable.GetString(62710))
                ' An empty cleaned key falls back to a default name from the string table. The
                ' name is cut to 255 characters before the folder and extension are added.
                If fileName = "" Then fileName = ResourceStrings.StringTable.GetString(5242)
                fileName = Mid(fileName, 1, 255)
                If saveAsXlsx Then
                    fileName = targetFolder & fileName & CStr(GetLocalizedText(17740))
                Else
                    fileName = targetFolder & fileName & CStr(GetLocalizedText(17728))
                End If
                ' The custom name replaces the default one here, before the existence checks below.
                If useCustomName Then
                    fileName = SetFileName(fileName, sourceSheet.Name, bookName, bookCount, groupKey, "")
                End If

                targetSheet = newSheet
                ExcelHelper.ExcelApp.ActiveWindow.DisplayGridlines = showGridlines
                headerRows = headerRowCount
                footerRows = footerRowCount
                ' When appending to a file that already exists and titles are to be skipped, both
                ' title and footer counts drop to 0. Only the group's data rows are then written,
                ' starting at row 1.
                If appendToExisting Then
                    If skipTitlesOnAppend Then
                        If File.Exists(fileName) Then
                            headerRows = 0
                            footerRows = 0
                        End If
                    End If
                End If

                If headerRows > 0 Then
                    targetRange = targetSheet.Range(targetSheet.Cells(1, 1), targetSheet.Cells(headerRows, lastColumn))
                    ' Assigning the whole 2-D array fills the title rows in one call. The target
                    ' is sized from headerRows and lastColumn, so it matches the captured array's
                    ' shape.
                    targetRange.Value = headerValues
                    If keepFormats Then
                        headerRange.Copy()
                        ' Only formats are pasted, because values were already written. Row
                        ' heights are set one by one afterwards from the list captured at read
                        ' time.
                        targetRange.PasteSpecial(Excel.XlPasteType.xlPasteFormats, Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)
                        For rowNumber As Integer = 1 To targetRange.Rows.Count
                            CallByName(targetRange.Rows(rowNumber), CStr(GetLocalizedText(7710)), CallType.Let, headerHeights(rowNumber - 1))
                        Next
                    End If
                End If

                ' The split gives array row numbers, and Val/CInt turn each back into an index
                ' into dataValues. groupValues is 0-based here: one row per listed index and one
                ' column per source column.
                rowIndexes = groups(groupKey).Split(","c)
                groupRowCount = rowIndexes.Count()
                ReDim groupValues(UBound(rowIndexes), lastColumn - 1)
                For groupIndex As Integer = 0 To UBound(rowIndexes)
                    sourceRow = CInt(Val(rowIndexes(groupIndex)))
                    For columnIndex As Integer = 0 To lastColumn - 1
                        ' When the key column is excluded, its slot is skipped and left empty. The
                        ' column stays in place, so the other columns do not shift left.
                        If includeKeyColumn Then
                            groupValues(groupIndex, columnIndex) = ExcelHelper.ConvertCellValue(dataValues(sourceRow, columnIndex + 1), True)
                        ElseIf columnIndex + 1 <> keyColumn Then
                            groupValues(groupIndex, columnIndex) = ExcelHelper.ConvertCellValue(dataValues(sourceRow, columnIndex + 1), True)
                        End If
                    Next
                Next
                ' Group rows start right below the titles. For example, with 2 title rows and 3
                ' group rows, data lands in rows 3 to 5.
                targetRange = targetSheet.Range(targetSheet.Cells(headerRows + 1, 1), targetSheet.Cells(headerRows + groupRowCount, lastColumn))
                targetRange.Value = groupValues
                If keepFormats Then
                    ' Pasting the one-row format source onto a taller target repeats it down every
                    ' row, and the single captured height is then applied to all of them.
                    firstDataRow.Copy()
                    targetRange.PasteSpecial(Excel.XlPasteType.xlPasteFormats, Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)
                    targetRange.Rows.RowHeight = dataRowHeight
                End If

                If footerRows > 0 Then
                    ' The footer follows directly after the group rows. With 2 title rows, 3 group
                    ' rows and 2 footer rows, it fills rows 6 to 7.
                    targetRange = targetSheet.Range(targetSheet.Cells(headerRows + groupRowCount + 1, 1), targetSheet.Cells(headerRows + groupRowCount + footerRows, lastColumn))
                    targetRange.Value = footerValues
                    If keepFormats Then
                        footerRange.Copy()
                        targetRange.PasteSpecial(Excel.XlPasteType.xlPasteFormats, Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)
                        For rowNumber As Integer = 1 To targetRange.Rows.Count
                            CallByName(targetRange.Rows(rowNumber), ResourceStrings.StringTable.GetString(7710), CallType.Let, footerHeights(rowNumber - 1))
                        Next
                    End If
                End If

                ' Captured widths are applied column by column. Without them the new sheet's
                ' columns are auto-fitted to the written content.
                If keepColumnWidths Then
                    For columnNumber As Integer = 1 To lastColumn
                        CallByName(targetSheet.Columns(columnNumber), ResourceStrings.StringTable.GetString(9766), CallType.Let, columnWidths(columnNumber - 1))
                    Next
                Else
                    targetSheet.Columns.AutoFit()
                End If

                If keepPageSetup Then
                    CopyPageSetup(sourceSheet, newSheet)
                End If
                targetSheet = Nothing

                ' The existing-file prompt appears only when not appending, and at most once per
                ' run. After a Yes, later files that exist are not asked about.
                If Not appendToExisting Then
                    If Not overwriteAsked Then
                        If File.Exists(fileName) Then
                            overwriteAsked = True
                            ' Declining the overwrite discards the current book and restores
                            ' Excel's settings and the clipboard mode. Books already exported for
                            ' earlier groups remain.
                            If MsgBox(ResourceStrings.StringTable.GetString(497248) & fileName & CStr(GetLocalizedText(497258)), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, ResourceStrings.StringTable.GetString(3290)) <> MsgBoxResult.Yes Then
                                newBook.Close(False)
                                CType(activeBook, Excel._Workbook).Activate()
                                ExcelHelper.ExcelApp.SheetsInNewWorkbook = sheetsInNewBook
                                ExcelHelper.ExcelApp.CutCopyMode = False
                                ExcelHelper.ExcelApp.ScreenUpdating = True
                                ExcelHelper.ExcelApp.DisplayAlerts = True
                                JdLabel.Text = ""
                                SetOptionControlsEnabled(False)
                                Exit Sub
                            End If
                        End If
                    End If
                End If

                ' The finished book is passed on with the chosen format flag, the full path and
                ' the append flag.
                ExportWorkbook(newBook, saveAsXlsx, fileName, appendToExisting)
            Next

            ' After the last group, copy mode, screen updating, alerts and the new-workbook sheet
            ' count are restored. The source workbook is reactivated, and a summary reports the
            ' number of books and the elapsed time.
            ExcelHelper.ExcelApp.CutCopyMode = False
            ExcelHelper.ExcelApp.ScreenUpdating = True
            ExcelHelper.ExcelApp.DisplayAlerts = True
            ExcelHelper.ExcelApp.SheetsInNewWorkbook = sheetsInNewBook
            SetOptionControlsEnabled(False)
            CType(activeBook, Excel._Workbook).Activate()
            JdLabel.Text = ResourceStrings.StringTable.GetString(497346)
            MsgBox(String.Format(ResourceStrings.StringTable.GetString(497362), bookCount, ExcelHelper.FormatTimeSpan(Now.Subtract(startTime))), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
        Catch ex As Exception
            JdLabel.Text = ""
            ' sheetsInNewBook stays 0 until it is saved before the write loop. An error before
            ' that point therefore leaves the Excel setting untouched.
            If sheetsInNewBook > 0 Then ExcelHelper.ExcelApp.SheetsInNewWorkbook = sheetsInNewBook
            ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
