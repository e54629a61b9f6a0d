' Splits the active worksheet into parts and writes each part out, either as its own workbook file
' in a chosen folder or as a sheet in one collecting workbook that is saved at the end. Option1
' splits by rows and Option2 by columns. Part bounds come from a fixed size per part (Option3) or,
' for rows only, from runs of equal values in a key column (XlsFormatRadio). Each part is made by
' copying the whole source sheet, pasting it into a new workbook or sheet, and deleting the rows
' or columns outside the title block and the part. Excel's calculation mode is saved, switched to
' manual before the work, and put back on every exit after that switch and in the Catch block.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ExcelToolboxForm6
    Inherits Form

    ''' <summary>
    ''' Reads every option from the form controls first and validates them with early exits. It then
    ''' asks for the output folder and only after that changes the workbook. Everything runs inside
    ''' one Try, so a failure restores the calculation mode and reports through MsgErr.
    ''' </summary>
    Private Sub ProcessWorkbook(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim calcMode As Integer
        Dim fileName, deleteRange, sheetName As String
        Dim titleFrom, rowsPerPart, i, dataStartRow, titleTo, partStart, partEnd, lastRow, lastColumn As Integer
        ' These are parallel arrays describing key-column groups. Index g from 1 to groupCount
        ' holds the first row, last row and key value of group g; index 0 only seeds the scan.
        Dim groupStarts(), groupEnds() As Integer
        Dim groupCount As Integer
        Dim cellValue As Object
        Dim partCount As Integer
        Dim activeSheetName As String
        ' These act as sets of names already given out, one for sheet names and one for file
        ' names. The stored values are always empty strings.
        Dim sheetNames, fileNames As Dictionary(Of String, String)
        Dim suffix As Integer
        Dim partName As String
        Dim newFormat, appendFlag, customName As Boolean
        Dim workbookName As String
        Dim rowLimit As Integer
        Dim app As Excel.Application
        Dim sheet As Excel.Worksheet
        Dim folderDialog As FolderBrowserDialog
        Dim showGridlines As Boolean
        Dim itemCount As Integer
        Dim shp As Excel.Shape
        Dim includePart As Boolean
        Dim rangeTail, rowsAfter As String
        Dim matched As Boolean
        Dim items() As String
        Dim k As Integer
        Dim cleanName As String
        Dim workbook As Excel.Workbook
        Dim sortSheet As Excel.Worksheet
        Dim keyColumn As Integer
        Dim folder As String
        Dim partsNeeded As Integer
        Dim groupValues() As Object
        Try
            ' When SourceFolder is empty, LoadSourceFolder gets one chance to set it. Otherwise
            ' the form closes and ZCTIP is shown.
            If ExcelTools.ExcelHelper.SourceFolder = "" Then
                ExcelTools.ExcelHelper.LoadSourceFolder()
                If ExcelTools.ExcelHelper.SourceFolder = "" Then
                    Me.Close()
                    Call New ZCTIP().ShowDialog()
                    Exit Sub
                End If
            End If
            If ExcelTools.ExcelHelper.SourceFolder = "" Then Exit Sub
            ' With no open workbook there is nothing to split.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub
            ' Captured before anything changes, so every later exit can put the user's calculation
            ' setting back.
            calcMode = ExcelTools.ExcelHelper.ExcelApp.Calculation
            fileName = ""
            If ExcelTools.ExcelHelper.IsDirty Then
                ' When the helper reports unsaved state and the active workbook's name matches a
                ' resource string, the user is asked; answering Yes ends the run. The name is
                ' compared with its trailing segment removed and in lower case.
                If LCase(ExcelTools.ExcelHelper.RemoveTrailingSegment(ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.Name, False)) = ResourceLoader.StringResources.GetString(62508) Then
                    If MsgBox(ResourceLoader.StringResources.GetString(495054), vbYesNo + vbQuestion, "") = vbYes Then
                        Exit Sub
                    End If
                End If
            End If
            deleteRange = ""
            folder = ""
            ' Each array starts with two slots; the group scan grows them with ReDim Preserve.
            ReDim groupStarts(1)
            ReDim groupEnds(1)
            ReDim groupValues(1)
            activeSheetName = ""
            sheetNames = New Dictionary(Of String, String)
            fileNames = New Dictionary(Of String, String)
            suffix = 0
            ' These flags are read once and reused for every part. newFormat picks the extension
            ' and save format, appendFlag is passed to ExportWorkbook, and customName sends names
            ' through SetFileName.
            newFormat = RadioButton1.Checked
            appendFlag = chkADD.Checked
            customName = radioZDY.Checked
            workbookName = Trim(ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.Name)
            ' Custom naming needs a stored setting; if that setting is empty, the run stops with a
            ' message before any work is done.
            If customName Then
                If ExcelTools.ExcelHelper.ReadSetting(ResourceLoader.StringResources.GetString(17394)) = "" Then
                    MsgBox(ResourceLoader.StringResources.GetString(495302), vbInformation, ResourceLoader.StringResources.GetString(53016))
                    Exit Sub
                End If
            End If
            ' Without Check1 both title bounds are 0, which the deletion logic below treats as
            ' having no title rows.
            If Check1.Checked Then
                titleFrom = CInt(DDbth1.Value)
                titleTo = CInt(DDbth2.Value)
            Else
                titleFrom = 0
                titleTo = 0
            End If
            ' rowLimit caps the last row only when CheckBox1 is checked. dataStartRow is the first
            ' data row, or the first data column in column mode.
            rowLimit = CInt(HeaderRowsUpDown.Value)
            dataStartRow = CInt(SplitCountUpDown.Value)
            ' rowsPerPart is set only for fixed-size splitting and is the divisor below, so a
            ' value of 0 would raise an exception that lands in the Catch.
            If Option3.Checked Then
                rowsPerPart = CInt(NumericUpDown1.Value)
            End If
            If XlsFormatRadio.Checked Then
                ' ParseColumnIndex returns 0 for text it cannot turn into a column, and that value
                ' is rejected here.
                keyColumn = ExcelTools.ExcelHelper.ParseColumnIndex(cCOL.Text)
                If keyColumn = 0 Then
                    MsgBox(ResourceLoader.StringResources.GetString(495362), vbInformation, GetLocalizedText(3290))
                    cCOL.Focus()
                    Exit Sub
                End If
            End If
            ' Data must start below the title block. For example, titles in rows 1 to 3 with data
            ' starting at row 3 are refused, and focus goes back to the start control.
            If dataStartRow <= titleTo Then
                MsgBox(GetLocalizedText(495398), vbInformation, GetLocalizedText(53016))
                SplitCountUpDown.Focus()
                Exit Sub
            End If
            app = ExcelTools.ExcelHelper.ExcelApp
            sheet = app.ActiveSheet
            activeSheetName = sheet.Name
            sheetName = sheet.Name
            ' Adds the used range's column count to a value read by name from its first column,
            ' then subtracts 1. When the result equals the sheet's total column count, the user
            ' may choose to close the form instead of continuing.
            If sheet.UsedRange.Columns.Count + CallByName(sheet.UsedRange.Columns(1), GetLocalizedText(13948), CallType.Get) - 1 = sheet.Columns.Count Then
                If MsgBox(ResourceLoader.StringResources.GetString(495446) & ExcelTools.ExcelHelper.ColumnNumberToLetters(sheet.Columns.Count) & GetLocalizedText(495482), vbYesNo + vbQuestion) = vbYes Then
                    Me.Close()
                    Exit Sub
                End If
            End If
            ' The form is hidden while the folder dialog is open and shown again afterwards,
            ' whether or not a folder was picked.
            Me.Hide()
            folderDialog = New FolderBrowserDialog
            folderDialog.Description = GetLocalizedText(57500)
            If app.ActiveWorkbook.Path <> "" Then
                folderDialog.SelectedPath = app.ActiveWorkbook.Path
            End If
            folderDialog.ShowNewFolderButton = True
            ' On OK, the resource string is appended when the path does not already end in it, so
            ' names can be joined straight onto folder, and the directory is created. On any other
            ' result folder stays empty, and the names below get no folder prefix.
            If folderDialog.ShowDialog() = DialogResult.OK Then
                folder = folderDialog.SelectedPath
                If Strings.Right(folder, 1) <> GetLocalizedText(17706) Then
                    folder = folder & GetLocalizedText(17706)
                End If
                My.Computer.FileSystem.CreateDirectory(folder)
            End If
            Me.Show()
            ' The source window's gridline setting is applied to each new window created for a
            ' part.
            showGridlines = app.ActiveWindow.DisplayGridlines
            ' Manual calculation avoids recalculating after each paste and delete; every exit from
            ' here on resets calcMode.
            ExcelTools.ExcelHelper.ExcelApp.Calculation = Excel.XlCalculation.xlCalculationManual

            If Option1.Checked Then
                ' Row mode: lastRow is the last used row as reported by GetLastRow, and large
                ' counts need confirmation.
                lastRow = ExcelTools.ExcelHelper.GetLastRow(sheet, 0)
                If lastRow > 100000 Then
                    If MsgBox(GetLocalizedText(495542) & lastRow, vbYesNo + vbQuestion, GetLocalizedText(3290)) <> vbYes Then
                        ExcelTools.ExcelHelper.ExcelApp.Calculation = calcMode
                        Exit Sub
                    End If
                End If
                If lastRow <= 0 Then
                    MsgBox(ResourceLoader.StringResources.GetString(495628), vbInformation, ResourceLoader.StringResources.GetString(3290))
                    ExcelTools.ExcelHelper.ExcelApp.Calculation = calcMode
                    Exit Sub
                End If
                ' With CheckBox1 the split stops one row above rowLimit; for rowLimit 500 and a
                ' last row of 800, rows up to 499 are used. The check that follows catches a
                ' rowLimit of 1 or less, which leaves no rows.
                If CheckBox1.Checked Then
                    If lastRow >= rowLimit Then
                        lastRow = rowLimit - 1
                    End If
                End If
                If lastRow <= 0 Then
                    MsgBox(GetLocalizedText(495664), vbInformation, GetLocalizedText(3290))
                    ExcelTools.ExcelHelper.ExcelApp.Calculation = calcMode
                    Exit Sub
                End If
                If Option3.Checked Then
                    ' Ceiling division of the data row count by the part size. Example: lastRow
                    ' 105, dataStartRow 6 and rowsPerPart 30 give 100 data rows; 100 Mod 30 = 10,
                    ' so there are 100 \ 30 + 1 = 4 parts.
                    If (lastRow - (dataStartRow - 1)) Mod rowsPerPart = 0 Then
                        partsNeeded = (lastRow - (dataStartRow - 1)) \ rowsPerPart
                    Else
                        partsNeeded = (lastRow - (dataStartRow - 1)) \ rowsPerPart + 1
                    End If
                    i = MsgBox(ResourceLoader.StringResources.GetString(495716) & partsNeeded & ResourceLoader.StringResources.GetString(495742), vbYesNo + vbQuestion, GetLocalizedText(3290))
                    If i <> vbYes Then
                        ExcelTools.ExcelHelper.ExcelApp.Calculation = calcMode
                        Exit Sub
                    End If
                End If
                ' Key-column mode: consecutive rows with the same key form one part, so equal keys
                ' that are not adjacent become separate parts unless the data is sorted first.
                If XlsFormatRadio.Checked Then
                    ' Sorting is offered only on an unprotected sheet. It sorts rows dataStartRow
                    ' to lastRow ascending by the key column, with no header row, before the
                    ' groups are scanned.
                    If Not sheet.ProtectContents Then
                        If MsgBox(ResourceLoader.StringResources.GetString(495762), vbYesNo + vbQuestion) = vbYes Then
                            sortSheet = sheet
                            sortSheet.Sort.SortFields.Clear()
                            sortSheet.Sort.SortFields.Add(sortSheet.Range(sortSheet.Cells(dataStartRow, keyColumn), sortSheet.Cells(lastRow, keyColumn)), Order:=Excel.XlSortOrder.xlAscending)
                            With sortSheet.Sort
                                .SetRange(sheet.Rows(dataStartRow & ResourceLoader.StringResources.GetString(12522) & lastRow))
                                .Header = Excel.XlYesNoGuess.xlNo
                                .Apply()
                            End With
                            sortSheet = Nothing
                        End If
                    End If
                    ' Seeds the scan: groupValues(0) is still Nothing, so the first usable key
                    ' always differs in type and opens group 1.
                    groupStarts(0) = 0
                    groupValues(1) = Nothing
                    groupCount = 0
                    For i = dataStartRow To lastRow
                        ' Error values, values whose TypeName matches the resource string, and
                        ' empty text are skipped. Such rows stay inside whichever group is open at
                        ' that point.
                        cellValue = CallByName(app.Cells(i, keyColumn), ResourceLoader.StringResources.GetString(10206), CallType.Get)
                        If Not IsErrorValue(cellValue) And TypeName(cellValue) <> GetLocalizedText(21124) Then
                            If CStr(cellValue) <> "" Then
                                ' A new group starts when the type or the value differs from the
                                ' current group's key, and opening group g closes group g-1 at the
                                ' row above. Example: keys A, A, B, B, C in rows 2 to 6 give
                                ' starts 2, 4, 6 and ends 3, 5, 6. The first opening also writes 1
                                ' into groupEnds(0), which the loop below never reads.
                                If TypeName(cellValue) <> TypeName(groupValues(groupCount)) Or (TypeName(cellValue) = TypeName(groupValues(groupCount)) AndAlso cellValue <> groupValues(groupCount)) Then
                                    groupCount = groupCount + 1
                                    ReDim Preserve groupEnds(groupCount)
                                    groupEnds(groupCount - 1) = i - 1
                                    ReDim Preserve groupStarts(groupCount)
                                    groupStarts(groupCount) = i
                                    ReDim Preserve groupValues(groupCount)
                                    groupValues(groupCount) = cellValue
                                End If
                            End If
                        End If
                    Next
                    ' The last open group runs to lastRow. With no usable key at all, groupCount
                    ' stays 0 and no parts are produced.
                    groupEnds(groupCount) = lastRow
                    itemCount = 0
                    ' The count shown for confirmation is the number of groups. When InputText
                    ' holds a comma-separated filter, it is the number of items instead; for A,B,C
                    ' that is 3.
                    If InputText = "" Then
                        itemCount = groupCount
                    Else
                        itemCount = UBound(InputText.Split(","c)) + 1
                    End If
                    i = MsgBox(GetLocalizedText(495716) & itemCount & GetLocalizedText(495742), vbYesNo + vbQuestion, ResourceLoader.StringResources.GetString(3290))
                    If i <> vbYes Then
                        ExcelTools.ExcelHelper.ExcelApp.Calculation = calcMode
                        Exit Sub
                    End If
                End If
                ' Screen updating and alerts are turned off for the loop, so Excel does not prompt
                ' during the deletes and saves.
                app.ScreenUpdating = False
                app.DisplayAlerts = False
                ' partCount comes from whichever split method is active and sets both the loop
                ' length and the progress bar maximum.
                If Option3.Checked Then
                    partCount = partsNeeded
                End If
                If XlsFormatRadio.Checked Then
                    partCount = groupCount
                End If
                ' Paired with ShowCachedText, which runs after the row loop completes.
                ExcelTools.ExcelHelper.InitializeCachedText()
                app.ScreenUpdating = False
                SetMainControlsEnabled(True)
                ProgressBar1.Value = 0
                ProgressBar1.Maximum = partCount
                ' On an unprotected source sheet with ValidationCheck, shapes other than ink,
                ' comments and form controls are set to move and size with cells. This lets each
                ' copy's shapes follow their rows when rows are deleted; a shape that refuses the
                ' change is left as it is.
                If Not sheet.ProtectContents Then
                    If ValidationCheck.Checked Then
                        For Each shp In sheet.Shapes
                            If shp.Type <> Microsoft.Office.Core.MsoShapeType.msoInk AndAlso shp.Type <> Microsoft.Office.Core.MsoShapeType.msoComment AndAlso shp.Type <> Microsoft.Office.Core.MsoShapeType.msoFormControl Then
                                Try
                                    If shp.Placement <> Excel.XlPlacement.xlMoveAndSize Then
                                        shp.Placement = Excel.XlPlacement.xlMoveAndSize
                                    End If
                                Catch exShape As Exception
                                End Try
                            End If
                        Next
                    End If
                End If
                ' Fixed-size bounds: part i spans rowsPerPart rows counted from dataStartRow. With
                ' the numbers above, part 4 is rows 96 to 125; an end past lastRow only means no
                ' rows after the part are deleted.
                For i = 1 To partCount
                    If Option3.Checked Then
                        partStart = (i - 1) * rowsPerPart + dataStartRow
                    End If
                    If XlsFormatRadio.Checked Then
                        partStart = groupStarts(i)
                    End If
                    If Option3.Checked Then
                        partEnd = i * rowsPerPart + dataStartRow - 1
                    End If
                    If XlsFormatRadio.Checked Then
                        partEnd = groupEnds(i)
                    End If
                    includePart = True
                    ' With a filter, a group is kept only when its key as text equals one of the
                    ' comma-separated items. Items are not trimmed, so with "A, B" the second item
                    ' is " B".
                    If XlsFormatRadio.Checked Then
                        If InputText <> "" Then
                            matched = False
                            items = InputText.Split(","c)
                            For k = 0 To items.Length - 1
                                If items(k) = CStr(groupValues(i)) Then
                                    matched = True
                                    Exit For
                                End If
                            Next
                            If Not matched Then
                                includePart = False
                            End If
                        End If
                    End If
                    ' Skipped parts do nothing at all, including the progress step, so with a
                    ' filter the bar may stop short of its maximum.
                    If includePart Then
                        ' The whole source sheet is copied for every part. The first part, and
                        ' every part when Check3 is off, goes into a new workbook; with Check3 on,
                        ' later parts are added as sheets after the last sheet of the active
                        ' workbook.
                        sheet.Cells.Copy()
                        If i <> 1 And Check3.Checked Then
                            app.Sheets.Add(After:=app.Sheets(app.Sheets.Count))
                        Else
                            app.Workbooks.Add()
                        End If
                        ' With ValidationCheck, the clipboard goes in through a method called by
                        ' name, and unless cBLGS keeps formulas, the cells are then turned into
                        ' values. If that PasteSpecial fails, a property is assigned from another
                        ' property read by name, and any failure there is ignored. Without
                        ' ValidationCheck, formulas or values are pasted first and then formats.
                        If ValidationCheck.Checked Then
                            CallByName(app.ActiveSheet, GetLocalizedText(158554), CallType.Method)
                            If Not cBLGS.Checked Then
                                Try
                                    app.Cells.PasteSpecial(Excel.XlPasteType.xlPasteValues)
                                Catch exPaste As Exception
                                    Try
                                        CallByName(CallByName(app.ActiveSheet, ResourceLoader.StringResources.GetString(52516), CallType.Get), ResourceLoader.StringResources.GetString(48800), CallType.Let, CallByName(CallByName(app.ActiveSheet, GetLocalizedText(52516), CallType.Get), ResourceLoader.StringResources.GetString(10206), CallType.Get))
                                    Catch exValues As Exception
                                    End Try
                                End Try
                            End If
                        Else
                            If cBLGS.Checked Then
                                app.Cells.PasteSpecial(Excel.XlPasteType.xlPasteFormulas)
                            Else
                                app.Cells.PasteSpecial(Excel.XlPasteType.xlPasteValues)
                            End If
                            app.Cells.PasteSpecial(Excel.XlPasteType.xlPasteFormats)
                        End If
                        app.ActiveWindow.DisplayGridlines = showGridlines
                        ' rangeTail and rowsAfter both cover partEnd+1 to lastRow. rangeTail has
                        ' an extra resource-string prefix so it can follow another row span in the
                        ' address, while rowsAfter stands alone. Both stay empty when the part
                        ' reaches lastRow.
                        rangeTail = ""
                        rowsAfter = ""
                        If partEnd + 1 <= lastRow Then
                            rangeTail = ResourceLoader.StringResources.GetString(12516) & (partEnd + 1) & GetLocalizedText(12522) & lastRow
                        End If
                        If partEnd + 1 <= lastRow Then
                            rowsAfter = (partEnd + 1) & ResourceLoader.StringResources.GetString(12522) & lastRow
                        End If
                        ' Picks the rows to delete so that only the title rows and the part's rows
                        ' remain. With no titles, this is everything above partStart plus the
                        ' tail. When titleFrom is above 1, rows above the titles go too, and so do
                        ' rows between titles and part unless the part starts right after them.
                        ' Example: titles 1 to 5, part 36 to 65 and lastRow 105 give the spans 6
                        ' to 35 and 66 to 105.
                        If titleFrom = 0 And titleTo = 0 Then
                            If partStart > 1 Then
                                deleteRange = ResourceLoader.StringResources.GetString(158378) & (partStart - 1) & rangeTail
                            Else
                                deleteRange = rowsAfter
                            End If
                        ElseIf titleFrom > 1 Then
                            If partStart = titleTo + 1 Then
                                deleteRange = ResourceLoader.StringResources.GetString(158378) & (titleFrom - 1) & rangeTail
                            Else
                                deleteRange = GetLocalizedText(158378) & (titleFrom - 1) & GetLocalizedText(12516) & (titleTo + 1) & ResourceLoader.StringResources.GetString(12522) & (partStart - 1) & rangeTail
                            End If
                        Else
                            If partStart = titleTo + 1 Then
                                deleteRange = rowsAfter
                            Else
                                deleteRange = (titleTo + 1) & ResourceLoader.StringResources.GetString(12522) & (partStart - 1) & rangeTail
                            End If
                        End If
                        ' In key-column mode without Check2, a method is called by name on the key
                        ' column, and any error from it is ignored.
                        If XlsFormatRadio.Checked And Not Check2.Checked Then
                            Try
                                CallByName(app.Columns(keyColumn), ResourceLoader.StringResources.GetString(53062), CallType.Method)
                            Catch exColumn As Exception
                            End Try
                        End If
                        ' The address is empty when nothing lies outside the part and titles, for
                        ' example a single part that starts at row 1 and reaches lastRow.
                        If deleteRange <> "" Then
                            app.Range(deleteRange).Delete()
                        End If
                        CallByName(app.Cells(1, 1), GetLocalizedText(10800), CallType.Method)
                        CopyPageSetup(sheet, app.ActiveSheet)
                        ' For standalone files, the new sheet receives activeSheetName through the
                        ' property named by the resource; in Check3 mode the same property is set
                        ' below instead.
                        If Not Check3.Checked Then
                            CallByName(app.ActiveSheet, GetLocalizedText(11956), CallType.Let, activeSheetName)
                        End If
                        ' Fixed-size parts are named from the source sheet name, a resource string
                        ' and the part number. In Check3 mode this becomes the sheet name.
                        ' Otherwise it becomes a file name in folder with the extension for the
                        ' chosen format, optionally rewritten by SetFileName, and the workbook is
                        ' then passed to ExportWorkbook.
                        If Option3.Checked Then
                            If Check3.Checked Then
                                CallByName(app.ActiveSheet, GetLocalizedText(11956), CallType.Let, sheetName & GetLocalizedText(5242) & i)
                            Else
                                If newFormat Then
                                    fileName = folder & sheetName & ResourceLoader.StringResources.GetString(5242) & i & GetLocalizedText(17740)
                                Else
                                    fileName = folder & sheetName & ResourceLoader.StringResources.GetString(5242) & i & ResourceLoader.StringResources.GetString(17728)
                                End If
                                If customName Then
                                    fileName = SetFileName(fileName, sheetName, workbookName, i, "", "")
                                End If
                                ExportWorkbook(app.ActiveWorkbook, newFormat, fileName, appendFlag)
                                ' Briefly making the form topmost brings it back in front after
                                ' each export.
                                Me.TopMost = True
                                Me.Show()
                                Me.TopMost = False
                            End If
                        End If
                        If XlsFormatRadio.Checked Then
                            ' Key-column names start from the group's key as text. Ten resource
                            ' strings are stripped from it, and Excel's Clean removes nonprintable
                            ' characters. cleanName keeps this form, without the index prefix, for
                            ' SetFileName.
                            partName = CStr(groupValues(i))
                            partName = Replace(partName, ResourceLoader.StringResources.GetString(12522), "")
                            partName = Replace(partName, GetLocalizedText(23786), "")
                            partName = Replace(partName, GetLocalizedText(17706), "")
                            partName = Replace(partName, GetLocalizedText(4082), "")
                            partName = Replace(partName, ResourceLoader.StringResources.GetString(21722), "")
                            partName = Replace(partName, ResourceLoader.StringResources.GetString(21716), "")
                            partName = Replace(partName, ResourceLoader.StringResources.GetString(23774), "")
                            partName = Replace(partName, GetLocalizedText(23780), "")
                            partName = Replace(partName, ResourceLoader.StringResources.GetString(10220), "")
                            partName = Replace(partName, ResourceLoader.StringResources.GetString(64240), "")
                            partName = ExcelTools.ExcelHelper.ExcelApp.WorksheetFunction.Clean(partName)
                            cleanName = partName
                            ' Unless CheckBox2 is checked, the part number and a resource string
                            ' are put in front of the name.
                            If Not CheckBox2.Checked Then
                                partName = i & ResourceLoader.StringResources.GetString(5242) & partName
                            End If
                            If Check3.Checked Then
                                ' Excel allows at most 31 characters in a sheet name. A name
                                ' already used is cut to 28 characters and digits are appended
                                ' until it is unused. Each digit is added on top of the previous
                                ' attempt, so Name becomes Name1, then Name12, then Name123.
                                If Len(partName) > 31 Then
                                    partName = Strings.Left(partName, 31)
                                End If
                                partName = partName.Replace(ResourceLoader.StringResources.GetString(109594), GetLocalizedText(71302))
                                partName = partName.Replace(ResourceLoader.StringResources.GetString(10830), ResourceLoader.StringResources.GetString(17132))
                                If sheetNames.ContainsKey(partName) Then
                                    suffix = 0
                                    partName = Strings.Left(partName, 28)
                                    Do While sheetNames.ContainsKey(partName)
                                        suffix = suffix + 1
                                        partName = partName & suffix
                                    Loop
                                End If
                                sheetNames(partName) = ""
                                CallByName(app.ActiveSheet, GetLocalizedText(11956), CallType.Let, partName)
                            Else
                                ' File mode also puts the source sheet name in front, unless
                                ' CheckBox2 is checked. A name already in fileNames gets the part
                                ' number appended.
                                If Not CheckBox2.Checked Then
                                    partName = sheetName & GetLocalizedText(5242) & partName
                                End If
                                If fileNames.ContainsKey(partName) Then
                                    partName = partName & i
                                End If
                                fileNames(partName) = ""
                                If newFormat Then
                                    fileName = folder & partName & GetLocalizedText(17740)
                                Else
                                    fileName = folder & partName & GetLocalizedText(17728)
                                End If
                                If customName Then
                                    fileName = SetFileName(fileName, sheetName, workbookName, i, cleanName, "")
                                End If
                                ExportWorkbook(app.ActiveWorkbook, newFormat, fileName, appendFlag)
                                Me.TopMost = True
                                Me.Show()
                                Me.TopMost = False
                            End If
                        End If
                        ' After each part, progress advances, the form comes back to the front,
                        ' and DoEvents lets pending UI events run. If _initialized is then set,
                        ' Excel's screen, alert, link and calculation settings are restored and
                        ' the run ends without the final save.
                        ProgressBar1.Value = ProgressBar1.Value + 1
                        Me.TopMost = True
                        Me.Show()
                        Me.TopMost = False
                        Application.DoEvents()
                        If _initialized Then
                            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                            ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                            ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                            ExcelTools.ExcelHelper.ExcelApp.Calculation = calcMode
                            Exit Sub
                        End If
                    End If
                Next
                ExcelTools.ExcelHelper.ShowCachedText()
            End If

            ' Column mode mirrors row mode using column letters. There is no key-column grouping,
            ' so partCount is set only by fixed-size splitting.
            If Option2.Checked Then
                ' Starts from the used range's right edge, found as its column count plus a value
                ' read by name from its first cell, minus 1. It then moves left while column
                ' lastColumn is empty by CountA; the loop variable only bounds the number of
                ' steps.
                lastColumn = CInt(sheet.UsedRange.Columns.Count + CallByName(sheet.UsedRange.Cells(1), ResourceLoader.StringResources.GetString(13948), CallType.Get) - 1)
                For i = lastColumn To 1 Step -1
                    If app.WorksheetFunction.CountA(app.Columns(lastColumn)) <> 0 Then
                        Exit For
                    End If
                    lastColumn = lastColumn - 1
                Next
                If Option3.Checked Then
                    ' Same ceiling division as for rows, with dataStartRow acting as the first
                    ' data column.
                    If (lastColumn - (dataStartRow - 1)) Mod rowsPerPart = 0 Then
                        partsNeeded = (lastColumn - (dataStartRow - 1)) \ rowsPerPart
                    Else
                        partsNeeded = (lastColumn - (dataStartRow - 1)) \ rowsPerPart + 1
                    End If
                    i = MsgBox(ResourceLoader.StringResources.GetString(495716) & partsNeeded & ResourceLoader.StringResources.GetString(495742), vbYesNo + vbQuestion, ResourceLoader.StringResources.GetString(3290))
                    If i <> vbYes Then
                        ExcelTools.ExcelHelper.ExcelApp.Calculation = calcMode
                        Exit Sub
                    End If
                End If
                If Option3.Checked Then
                    partCount = partsNeeded
                End If
                app.ScreenUpdating = False
                app.DisplayAlerts = False
                SetMainControlsEnabled(True)
                ProgressBar1.Value = 0
                ProgressBar1.Maximum = partCount
                For i = 1 To partCount
                    ' Without Check3, each part goes into a new workbook. With it, parts after the
                    ' first are added by Sheets.Add with no position, which places them before the
                    ' active sheet.
                    sheet.Cells.Copy()
                    If i <> 1 And Check3.CheckState = CheckState.Checked Then
                        app.Sheets.Add()
                    Else
                        app.Workbooks.Add()
                    End If
                    ' Pastes values or formulas, then formats and comments, and also data
                    ' validation when ValidationCheck is on.
                    If cBLGS.CheckState = CheckState.Checked Then
                        app.Cells.PasteSpecial(Excel.XlPasteType.xlPasteFormulas)
                    Else
                        app.Cells.PasteSpecial(Excel.XlPasteType.xlPasteValues)
                    End If
                    app.Cells.PasteSpecial(Excel.XlPasteType.xlPasteFormats)
                    app.Cells.PasteSpecial(Excel.XlPasteType.xlPasteComments)
                    If ValidationCheck.Checked Then
                        app.Cells.PasteSpecial(Excel.XlPasteType.xlPasteValidation)
                    End If
                    app.ActiveWindow.DisplayGridlines = showGridlines
                    If Option3.Checked Then
                        partStart = (i - 1) * rowsPerPart + dataStartRow
                    End If
                    If Option3.Checked Then
                        partEnd = i * rowsPerPart + dataStartRow - 1
                    End If
                    ' Same case split as for rows, built from column letters; the tail always runs
                    ' from the column after partEnd to the sheet's last column. Example: a title
                    ' in column A only, dataStartRow 2, rowsPerPart 3 and part 2 give columns 5 to
                    ' 7, so B to D and H to the last column are deleted.
                    If titleFrom = 0 And titleTo = 0 Then
                        If partStart > 1 Then
                            deleteRange = ResourceLoader.StringResources.GetString(430664) & ExcelTools.ExcelHelper.ColumnNumberToLetters(partStart - 1) & GetLocalizedText(12516) & ExcelTools.ExcelHelper.ColumnNumberToLetters(partEnd + 1) & ResourceLoader.StringResources.GetString(12522) & ExcelTools.ExcelHelper.ColumnNumberToLetters(app.Cells.Columns.Count)
                        Else
                            deleteRange = ExcelTools.ExcelHelper.ColumnNumberToLetters(partEnd + 1) & GetLocalizedText(12522) & ExcelTools.ExcelHelper.ColumnNumberToLetters(app.Cells.Columns.Count)
                        End If
                    ElseIf titleFrom > 1 Then
                        If partStart = titleTo + 1 Then
                            deleteRange = ResourceLoader.StringResources.GetString(430664) & ExcelTools.ExcelHelper.ColumnNumberToLetters(titleFrom - 1) & ResourceLoader.StringResources.GetString(12516) & ExcelTools.ExcelHelper.ColumnNumberToLetters(partEnd + 1) & ResourceLoader.StringResources.GetString(12522) & ExcelTools.ExcelHelper.ColumnNumberToLetters(app.Cells.Columns.Count)
                        Else
                            deleteRange = ResourceLoader.StringResources.GetString(430664) & ExcelTools.ExcelHelper.ColumnNumberToLetters(titleFrom - 1) & ResourceLoader.StringResources.GetString(12516) & ExcelTools.ExcelHelper.ColumnNumberToLetters(titleTo + 1) & ResourceLoader.StringResources.GetString(12522) & ExcelTools.ExcelHelper.ColumnNumberToLetters(partStart - 1) & ResourceLoader.StringResources.GetString(12516) & ExcelTools.ExcelHelper.ColumnNumberToLetters(partEnd + 1) & ResourceLoader.StringResources.GetString(12522) & ExcelTools.ExcelHelper.ColumnNumberToLetters(app.Cells.Columns.Count)
                        End If
                    Else
                        If partStart = titleTo + 1 Then
                            deleteRange = ExcelTools.ExcelHelper.ColumnNumberToLetters(partEnd + 1) & GetLocalizedText(12522) & ExcelTools.ExcelHelper.ColumnNumberToLetters(app.Cells.Columns.Count)
                        Else
                            deleteRange = ExcelTools.ExcelHelper.ColumnNumberToLetters(titleTo + 1) & ResourceLoader.StringResources.GetString(12522) & ExcelTools.ExcelHelper.ColumnNumberToLetters(partStart - 1) & ResourceLoader.StringResources.GetString(12516) & ExcelTools.ExcelHelper.ColumnNumberToLetters(partEnd + 1) & GetLocalizedText(12522) & ExcelTools.ExcelHelper.ColumnNumberToLetters(app.Cells.Columns.Count)
                        End If
                    End If
                    app.Range(deleteRange).Delete()
                    CallByName(app.Cells(1, 1), GetLocalizedText(10800), CallType.Method)
                    CopyPageSetup(sheet, app.ActiveSheet)
                    If Not Check3.Checked Then
                        CallByName(app.ActiveSheet, GetLocalizedText(11956), CallType.Let, activeSheetName)
                    End If
                    If Option3.Checked Then
                        If Check3.Checked Then
                            CallByName(app.ActiveSheet, ResourceLoader.StringResources.GetString(11956), CallType.Let, sheetName & GetLocalizedText(5242) & i)
                        Else
                            If newFormat Then
                                fileName = folder & sheetName & ResourceLoader.StringResources.GetString(5242) & i & GetLocalizedText(17740)
                            Else
                                fileName = folder & sheetName & ResourceLoader.StringResources.GetString(5242) & i & GetLocalizedText(17728)
                            End If
                            If customName Then
                                fileName = SetFileName(fileName, sheetName, workbookName, i, "", "")
                            End If
                            ExportWorkbook(app.ActiveWorkbook, newFormat, fileName, appendFlag)
                            Me.TopMost = True
                            Me.Show()
                            Me.TopMost = False
                        End If
                    End If
                    ProgressBar1.Value = ProgressBar1.Value + 1
                    Me.TopMost = True
                    Me.Show()
                    Me.TopMost = False
                    Application.DoEvents()
                    If _initialized Then
                        ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                        ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                        ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                        ExcelTools.ExcelHelper.ExcelApp.Calculation = calcMode
                        Exit Sub
                    End If
                Next
            End If

            ' In Check3 mode, the collecting workbook is active after the loop, and its sheets are
            ' walked from last to first. Sheets whose property read by name matches one of two
            ' resource strings, and whose nested property matches a third, get a method called on
            ' them. The first sheet gets a further check in key-column mode.
            If partCount > 0 And Check3.Checked Then
                workbook = app.ActiveWorkbook
                If workbook.Sheets.Count > 1 Then
                    For i = workbook.Sheets.Count To 1 Step -1
                        If CallByName(workbook.Sheets(i), ResourceLoader.StringResources.GetString(14736), CallType.Get) = GetLocalizedText(495922) Or CallByName(workbook.Sheets(i), ResourceLoader.StringResources.GetString(14736), CallType.Get) = GetLocalizedText(495938) Then
                            If CallByName(CallByName(workbook.Sheets(i), ResourceLoader.StringResources.GetString(53152), CallType.Get), ResourceLoader.StringResources.GetString(110558), CallType.Get) = ResourceLoader.StringResources.GetString(29028) Then
                                CallByName(workbook.Sheets(i), ResourceLoader.StringResources.GetString(44190), CallType.Method)
                            End If
                        End If
                        If i = 1 Then
                            If (XlsFormatRadio.Checked And XlsFormatRadio.Enabled) And (workbook.Sheets.Count > 1 And CallByName(workbook.Sheets(i), GetLocalizedText(14736), CallType.Get) = GetLocalizedText(495954)) Then
                                CallByName(workbook.Sheets(i), ResourceLoader.StringResources.GetString(44190), CallType.Method)
                            End If
                        End If
                    Next
                End If
                ' The workbook is saved in folder under the source sheet's name. It uses the
                ' default format, or xlExcel8 for the older format, and is then closed without a
                ' save prompt.
                If newFormat Then
                    app.ActiveWorkbook.SaveAs(folder & activeSheetName & GetLocalizedText(495970))
                Else
                    app.ActiveWorkbook.SaveAs(folder & activeSheetName & GetLocalizedText(495992), Excel.XlFileFormat.xlExcel8)
                End If
                workbook.Close(False)
            End If
            ' Normal completion restores calculation, screen updating and alerts, calls
            ' SetMainControlsEnabled with False, closes the form and reports completion.
            app.Calculation = calcMode
            app.ScreenUpdating = True
            app.DisplayAlerts = True
            SetMainControlsEnabled(False)
            Me.Close()
            MsgBox(GetLocalizedText(496012), vbInformation, GetLocalizedText(3290))
            app = Nothing
        Catch ex As Exception
            ' Any exception restores calculation and shows the helper's error message.
            ExcelTools.ExcelHelper.ExcelApp.Calculation = calcMode
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
