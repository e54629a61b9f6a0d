' Compares the selected cells of the active sheet against the same cells in other workbooks listed
' in the workbook's custom document properties. It reads those cells from each file's same-named
' sheet over an OleDb connection. The single choice of reportMode decides where results go: a grid
' on a newly added workbook, or a text log in the temp folder that is then opened with Shell.
' Input is validated first, then the grid's header block is filled, then each file is queried.
' Finally the grid is formatted or the log is written. rowIndex, colIndex, cnn and total are
' shared by every pass of the file loop.
Imports EXCEL必备工具箱
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.CompilerServices

Namespace Global.ExcelTools
Partial Module ExcelHelper

    ''' <summary>
    ''' Takes no arguments and reads everything from the active Excel selection and stored settings.
    ''' Every failure after the first checks ends in the outer Catch, which restores ScreenUpdating
    ''' and DisplayAlerts before MsgErr.
    ''' </summary>
    Sub ExportReport()
        Dim cellAddress As String
        Dim formatSetting As String
        Dim xlapp As Excel.Application
        Dim xlbk As Excel.Workbook
        Dim xlsht As Excel.Worksheet
        Dim cnn As OleDbConnection
        Dim sheetName As String
        Dim frng As Excel.Range
        Dim cellValue As Object
        Dim fileTitle As String
        Dim sheetFound As Boolean
        Dim sqlText As String
        Dim logFile As String
        Dim logText As String
        Dim reportSheet As Excel.Worksheet
        Dim colIndex As Integer
        Dim rowIndex As Integer
        Dim titleColumn As String
        Dim headerRow As Integer
        Dim cell As Excel.Range
        Dim docProp As Object
        Dim schemaTable As DataTable
        Dim schemaRow As DataRow
        Dim reportMode As String
        Dim total As Decimal
        Dim areaIndex As Integer
        Dim areaCount As Integer
        Dim fmtSheet As Excel.Worksheet
        Dim extraText As String
        Try

            ' Both settings are read before any workbook check. formatSetting is consulted only at
            ' the end, to decide whether the value area gets a number format.
            reportMode = ReadSetting(GetResourceString(506250))
            formatSetting = CStr(ReadSetting(GetResourceString(506568)))
            xlapp = ExcelApp
            If GetWorkbookCount(xlapp.Workbooks) = 0 Then
                Exit Sub
            End If
            xlbk = xlapp.ActiveWorkbook
            xlsht = xlapp.ActiveSheet
            cnn = New OleDbConnection
            ' A member of the custom document properties collection, fetched by name through late
            ' binding, must not be zero. Otherwise there is nothing to compare against, so the
            ' user is told and the method stops.
            If CallByName(xlbk.CustomDocumentProperties, ResourceStrings.StringTable.GetString(35692), CallType.Get) = 0 Then
                MsgBox(ResourceStrings.StringTable.GetString(571974), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(53016))
                Exit Sub
            End If
            sheetName = xlsht.Name
            ' Only a selection whose type name matches the expected resource value is accepted. A
            ' mismatch exits silently, with no message.
            If TypeName(xlapp.Selection) <> ResourceStrings.StringTable.GetString(3388) Then
                Exit Sub
            End If
            frng = xlapp.Selection
            cellValue = Nothing
            fileTitle = ""
            sheetFound = False
            sqlText = ""
            ' Each area of a multi-area selection is checked on its own, so one whole-row or
            ' whole-column area rejects the whole selection.
            areaCount = GetAreaCount(frng.Areas)
            For areaIndex = 1 To areaCount
                If frng.Areas(areaIndex).Rows.Count = xlsht.Rows.Count Then
                    MsgBox(GetResourceString(571624), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                    Exit Sub
                End If
                If frng.Areas(areaIndex).Columns.Count = GetRangeCount(xlsht.Columns) Then
                    MsgBox(GetResourceString(571664), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                    Exit Sub
                End If
            Next
            ' Caps the selection at 1000 cells, because every cell costs one query per listed file
            ' in the loop below.
            If GetRangeCount(frng.Cells) > 1000 Then
                MsgBox(GetResourceString(571704), MsgBoxStyle.Information, GetResourceString(3290))
                Exit Sub
            End If
            ' Log mode is kept only when the setting is empty and exactly one cell is selected.
            ' Any other combination switches to grid mode, so a multi-cell selection always
            ' produces a grid.
            If reportMode = "" And frng.Cells.Count = 1 Then
                reportMode = ""
            Else
                reportMode = ResourceStrings.StringTable.GetString(506672)
            End If

            ' Turned back on at the end, on the open-failure path and on any error.
            xlapp.ScreenUpdating = False
            xlapp.DisplayAlerts = False
            ' In log mode the log goes to a fixed file name under the temp directory, so each run
            ' overwrites the previous log.
            logFile = My.Computer.FileSystem.SpecialDirectories.Temp & GetResourceString(571796)
            logText = GetResourceString(572014)
            total = 0
            reportSheet = Nothing
            colIndex = 0
            ' rowIndex starts at 1 and every grid row is written at rowIndex + 3. The current
            ' workbook therefore lands on row 4, and each listed file bumps rowIndex before
            ' writing, so the first one lands on row 5.
            rowIndex = 1
            titleColumn = ""
            headerRow = 0
            If reportMode <> "" Then
                ' reportSheet stays Nothing in log mode, which is why every later use of it sits
                ' behind a reportMode <> "" test.
                reportSheet = xlapp.Workbooks.Add().Sheets(1)
            End If
            If reportMode <> "" Then
                reportSheet.Range(ResourceStrings.StringTable.GetString(8260)).Value = ResourceStrings.StringTable.GetString(572060)
                reportSheet.Range(ResourceStrings.StringTable.GetString(28484)).Value = GetResourceString(534358)
                ' When this option is on, row 2 of the grid carries titles looked up through
                ' titleColumn. A blank setting falls back to a default resource value.
                If CStr(ReadSetting(ResourceStrings.StringTable.GetString(506592))) = ResourceStrings.StringTable.GetString(7694) Then
                    reportSheet.Range(GetResourceString(28540)).Value = ResourceStrings.StringTable.GetString(425780)
                    If ReadSetting(ResourceStrings.StringTable.GetString(506636)) = "" Then
                        titleColumn = ResourceStrings.StringTable.GetString(63134)
                    Else
                        titleColumn = Trim(ReadSetting(ResourceStrings.StringTable.GetString(506636)))
                    End If
                End If
                If ReadSetting(GetResourceString(506614)) = ResourceStrings.StringTable.GetString(7694) Then
                    reportSheet.Range(GetResourceString(8174)).Value = GetResourceString(425768)
                    If ReadSetting(GetResourceString(506654)) = "" Then
                        headerRow = 1
                    Else
                        ' The stored header row must parse as a number. Text that does not parse
                        ' throws and ends in the outer Catch.
                        headerRow = CInt(CLng(CStr(ReadSetting(ResourceStrings.StringTable.GetString(506654)))))
                    End If
                End If
                ' Column 1 holds a file name and column 2 a sheet name on every data row. Values
                ' start at column 3, so cell n of the selection goes to column n + 2.
                CallByName(reportSheet.Cells(rowIndex + 3, 1), ResourceStrings.StringTable.GetString(38136), CallType.Let, xlbk.Name)
                CallByName(reportSheet.Cells(rowIndex + 3, 2), GetResourceString(38136), CallType.Let, sheetName)
                For Each cell In frng
                    colIndex = colIndex + 1
                    ' The relative A1 address is what the OleDb query later uses, so the grid's
                    ' row 1 and the SQL text refer to the same cell.
                    cellAddress = cell.Address(False, False, Excel.XlReferenceStyle.xlA1)
                    cellValue = NormalizeValue(cell.Value, True)
                    If IsErrorValue(cellValue) Then
                        cellValue = ResourceStrings.StringTable.GetString(466502)
                    End If
                    CallByName(reportSheet.Cells(1, colIndex + 2), ResourceStrings.StringTable.GetString(10206), CallType.Let, cellAddress)
                    If titleColumn <> "" Then
                        ' The title is read from the active sheet at an address formed by
                        ' appending GetColumnNumber's result for this cell to the titleColumn
                        ' text.
                        CallByName(reportSheet.Cells(rowIndex + 1, colIndex + 2), GetResourceString(10206), CallType.Let, xlsht.Range(titleColumn & CStr(GetColumnNumber(cell))).Value)
                    End If
                    If headerRow <> 0 Then
                        ' The header text comes from the configured headerRow in the same
                        ' worksheet column as the selected cell.
                        CallByName(reportSheet.Cells(rowIndex + 2, colIndex + 2), GetResourceString(10206), CallType.Let, CallByName(xlsht.Cells(headerRow, cell.Column), GetResourceString(10206), CallType.Get))
                    End If
                    CallByName(reportSheet.Cells(rowIndex + 3, colIndex + 2), ResourceStrings.StringTable.GetString(10206), CallType.Let, cellValue)
                Next
                ' A marker is written one column past the last value. For example, 3 selected
                ' cells fill columns C–E, so the marker goes in column F.
                CallByName(reportSheet.Cells(rowIndex + 3, frng.Cells.Count + 2 + 1), ResourceStrings.StringTable.GetString(10206), CallType.Let, ResourceStrings.StringTable.GetString(34692))
            End If

            For Each docProp In xlbk.CustomDocumentProperties
                ' Only properties whose name ends in a given three-character suffix are treated as
                ' file entries. The one whose stored name equals this workbook's full path is
                ' skipped.
                If Right(CStr(CallByName(docProp, GetResourceString(11956), CallType.Get)), 3) = ResourceStrings.StringTable.GetString(103252) Then
                    If CallByName(docProp, ResourceStrings.StringTable.GetString(38136), CallType.Get) <> xlbk.FullName Then
                        ' An empty Dir result means the stored path does not exist. The file still
                        ' gets a row, or a log line, marked as missing, so the grid keeps one row
                        ' per listed file.
                        If Dir(CStr(CallByName(docProp, GetResourceString(10206), CallType.Get)), FileAttribute.Normal) = "" Then
                            rowIndex = rowIndex + 1
                            If reportMode <> "" Then
                                CallByName(reportSheet.Cells(rowIndex + 3, 1), ResourceStrings.StringTable.GetString(38136), CallType.Let, GetLastPathSegment(CStr(CallByName(docProp, GetResourceString(10206), CallType.Get))))
                                CallByName(reportSheet.Cells(rowIndex + 3, 2), GetResourceString(38136), CallType.Let, ResourceStrings.StringTable.GetString(573302))
                            Else
                                logText = logText & GetLastPathSegment(CStr(CallByName(docProp, ResourceStrings.StringTable.GetString(10206), CallType.Get))) & ResourceStrings.StringTable.GetString(573318)
                            End If
                        Else
                            fileTitle = CStr(GetFileTitle(CStr(CallByName(docProp, ResourceStrings.StringTable.GetString(10206), CallType.Get))))
                            ' The connection string template is chosen by comparing RetryCount to
                            ' 12. Below 12 one prefix and suffix pair wraps the path; otherwise
                            ' the other pair does.
                            If RetryCount < 12 Then
                                cnn.ConnectionString = GetResourceString(572072) & CallByName(docProp, ResourceStrings.StringTable.GetString(10206), CallType.Get) & GetResourceString(572226)
                            End If
                            If RetryCount >= 12 Then
                                cnn.ConnectionString = ResourceStrings.StringTable.GetString(572308) & CallByName(docProp, ResourceStrings.StringTable.GetString(10206), CallType.Get) & ResourceStrings.StringTable.GetString(572404)
                            End If
                            Try
                                ' cnn is reused for every file. It must be closed at the end of
                                ' each pass, because an OleDbConnection's ConnectionString cannot
                                ' be changed while the connection is open.
                                cnn.Open()
                            Catch openEx As Exception
                                ExcelApp.DisplayAlerts = True
                                ExcelApp.ScreenUpdating = True
                                ' On an open failure the user sees a special prompt only on one
                                ' exact runtime version string, and MsgErr otherwise. Either way
                                ' the method exits, leaving any partly filled grid as it is.
                                If Environment.Version.Major = 5 AndAlso Environment.Version.ToString().Equals(ResourceStrings.StringTable.GetString(572490)) Then
                                    extraText = CStr(IIf(IsDirty, GetResourceString(572542), ""))
                                    If MsgBox(ResourceStrings.StringTable.GetString(572562) & Environment.Version.ToString() & ResourceStrings.StringTable.GetString(35016) & extraText & ResourceStrings.StringTable.GetString(572576), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                        Process.Start(GetResourceString(572946))
                                    End If
                                Else
                                    MsgErr()
                                End If
                                Exit Sub
                            End Try
                            sheetFound = False
                            ' The fourth restriction of the Tables schema is the table type, so
                            ' only tables of that type are listed.
                            schemaTable = cnn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, GetResourceString(573164)})
                            For Each schemaRow In schemaTable.Rows
                                ' A sheet can appear in the schema under two spellings, either
                                ' bare with a suffix or wrapped with a prefix and suffix, so both
                                ' are tested.
                                If schemaRow(ResourceStrings.StringTable.GetString(573178)) = sheetName & ResourceStrings.StringTable.GetString(15642) Or schemaRow(GetResourceString(573178)) = ResourceStrings.StringTable.GetString(19512) & sheetName & ResourceStrings.StringTable.GetString(573202) Then
                                    sheetFound = True
                                    Exit For
                                End If
                            Next
                            schemaTable.Dispose()
                            schemaTable = Nothing
                            ' The row is advanced whether or not the sheet exists, so files
                            ' missing the sheet still occupy a row.
                            rowIndex = rowIndex + 1
                            If reportMode <> "" Then
                                CallByName(reportSheet.Cells(rowIndex + 3, 1), ResourceStrings.StringTable.GetString(38136), CallType.Let, fileTitle)
                            End If
                            If sheetFound Then
                                colIndex = 0
                                If reportMode <> "" Then
                                    CallByName(reportSheet.Cells(rowIndex + 3, 2), ResourceStrings.StringTable.GetString(38136), CallType.Let, sheetName)
                                End If
                                ' colIndex is reset so each file's values line up under the same
                                ' columns as the current workbook's row 4.
                                For Each cellItem As Excel.Range In frng
                                    colIndex = colIndex + 1
                                    cellAddress = cellItem.Address(False, False, Excel.XlReferenceStyle.xlA1)
                                    ' Each query reads one cell: the sheet name and the cell's
                                    ' address are pasted into the SQL text, with the address
                                    ' appearing twice.
                                    sqlText = GetResourceString(573210) & sheetName & ResourceStrings.StringTable.GetString(15642) & cellAddress & GetResourceString(12522) & cellAddress & ResourceStrings.StringTable.GetString(23780)
                                    cellValue = QueryScalar(cnn, sqlText)
                                    ' A null result and a Nothing or specific-type result get
                                    ' different placeholder texts, so the two cases stay
                                    ' distinguishable in the output.
                                    If IsNullValue(cellValue) Then
                                        cellValue = GetResourceString(466502)
                                    End If
                                    If cellValue Is Nothing OrElse TypeName(cellValue) = ResourceStrings.StringTable.GetString(317440) Then
                                        cellValue = ResourceStrings.StringTable.GetString(573244)
                                    End If
                                    ' AndAlso binds tighter than OrElse, so a numeric value of
                                    ' this type name is prefixed in two cases. The first is when
                                    ' it is longer than 11 characters and the named method call
                                    ' returns False. The second is when its first character
                                    ' matches the resource character.
                                    If TypeName(cellValue) = GetResourceString(11418) AndAlso IsNumeric(cellValue) AndAlso (Len(CStr(cellValue)) > 11 AndAlso CallByName(cellValue, ResourceStrings.StringTable.GetString(338620), CallType.Method, GetResourceString(29170)) = False OrElse Mid(CStr(cellValue), 1, 1) = ResourceStrings.StringTable.GetString(11050)) Then
                                        cellValue = ResourceStrings.StringTable.GetString(19512) & cellValue
                                    End If
                                    If reportMode <> "" Then
                                        CallByName(reportSheet.Cells(rowIndex + 3, colIndex + 2), GetResourceString(10206), CallType.Let, cellValue)
                                    End If
                                    If reportMode = "" Then
                                        logText = logText & fileTitle & ResourceStrings.StringTable.GetString(23786) & CStr(cellValue) & ResourceStrings.StringTable.GetString(10494)
                                        ' Only log mode keeps a running total, and non-numeric
                                        ' results and placeholders are skipped.
                                        If IsNumeric(cellValue) Then
                                            total = total + CDec(cellValue)
                                        End If
                                    End If
                                Next
                            Else
                                If reportMode <> "" Then
                                    CallByName(reportSheet.Cells(rowIndex + 3, 2), GetResourceString(38136), CallType.Let, ResourceStrings.StringTable.GetString(573252))
                                End If
                                If reportMode = "" Then
                                    logText = logText & fileTitle & ResourceStrings.StringTable.GetString(158444) & sheetName & ResourceStrings.StringTable.GetString(573274)
                                End If
                            End If
                            cnn.Close()
                        End If
                    End If
                End If
            Next

            ' Formatting runs after all rows exist, because the bordered block and the summary row
            ' both depend on the final rowIndex.
            If reportMode <> "" Then
                fmtSheet = reportSheet
                fmtSheet.Cells.Font.Size = 11
                CallByName(fmtSheet.Rows(1), GetResourceString(9834), CallType.Let, Microsoft.Office.Core.XlConstants.xlCenter)
                CallByName(fmtSheet.Columns(1), ResourceStrings.StringTable.GetString(9834), CallType.Let, Microsoft.Office.Core.XlConstants.xlLeft)
                CallByName(fmtSheet.Columns(2), GetResourceString(9834), CallType.Let, Microsoft.Office.Core.XlConstants.xlLeft)
                CallByName(fmtSheet.Cells(rowIndex + 3 + 1, 2), ResourceStrings.StringTable.GetString(38136), CallType.Let, ResourceStrings.StringTable.GetString(9198))
                ' The summary formula sits one row below the last data row and is built with
                ' rowIndex + 3 as its last row. For example, with two listed files rowIndex is 3,
                ' so the formula goes in C7 and is built with row 6.
                CallByName(fmtSheet.Cells(rowIndex + 3 + 1, 3), ResourceStrings.StringTable.GetString(48800), CallType.Let, GetResourceString(573340) & CStr(rowIndex + 3) & GetResourceString(17132))
                If GetRangeCount(frng.Cells) > 1 Then
                    ' A method is invoked by name on the summary cell, with the summary row's span
                    ' from column 3 to the last value column as its named argument. With a single
                    ' cell that span would be the cell itself, so the call is skipped.
                    NewLateBinding.LateCall(fmtSheet.Cells(rowIndex + 3 + 1, 3), Nothing, GetResourceString(110538), New Object() {fmtSheet.Range(fmtSheet.Cells(rowIndex + 3 + 1, 3), fmtSheet.Cells(rowIndex + 3 + 1, 2 + GetRangeCount(frng.Cells)))}, New String() {ResourceStrings.StringTable.GetString(23514)}, Nothing, Nothing, True)
                End If
                fmtSheet.Columns.ColumnWidth = 15
                ' Borders cover A1 through the summary row and the last value column. For 3 cells
                ' and two files, that is A1:E7.
                fmtSheet.Range(fmtSheet.Cells(1, 1), fmtSheet.Cells(rowIndex + 3 + 1, 2 + frng.Cells.Count)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
                fmtSheet.Range(fmtSheet.Cells(1, 1), fmtSheet.Cells(1, 2 + frng.Cells.Count)).Interior.ColorIndex = 19
                ' ActiveWindow here is the added workbook's window, because Workbooks.Add
                ' activates it. Panes are frozen after column 2 and row 1, keeping the name
                ' columns and the address row in view.
                SetFreezePanes(ExcelApp.ActiveWindow, False)
                SetSplitColumn(ExcelApp.ActiveWindow, 2)
                SetSplitRow(ExcelApp.ActiveWindow, 1)
                ExcelApp.ActiveWindow.FreezePanes = True
                fmtSheet.Range(ResourceStrings.StringTable.GetString(571782)).HorizontalAlignment = Microsoft.Office.Core.XlConstants.xlRight
                fmtSheet.Range(fmtSheet.Cells(2, 3), fmtSheet.Cells(3, 2 + frng.Cells.Count)).HorizontalAlignment = Microsoft.Office.Core.XlConstants.xlCenter
                ' Rows 2 and 3 only hold data when a title column or a header row was configured.
                ' Otherwise a row property is set to True on them.
                If titleColumn = "" Then
                    CallByName(fmtSheet.Rows(2), GetResourceString(10732), CallType.Let, True)
                End If
                If headerRow = 0 Then
                    CallByName(fmtSheet.Rows(3), GetResourceString(10732), CallType.Let, True)
                End If
                ' The number format is applied from row 4 to the summary row across the value
                ' columns, and only when formatSetting is empty.
                If formatSetting = "" Then
                    fmtSheet.Range(fmtSheet.Cells(4, 3), fmtSheet.Cells(rowIndex + 3 + 1, 2 + GetRangeCount(frng.Cells))).NumberFormatLocal = GetResourceString(534396)
                End If
                fmtSheet = Nothing
            End If

            If reportMode = "" Then
                logText = logText & ResourceStrings.StringTable.GetString(571870) & CStr(total) & GetResourceString(35016)
                ' Log mode only happens with a single selected cell, so frng.Value is one value
                ' rather than an array, and CStr on it is valid.
                cellValue = frng.Value
                If IsErrorValue(cellValue) Then
                    cellValue = ResourceStrings.StringTable.GetString(466502)
                End If
                ' The current workbook's value is placed ahead of the per-file lines, and it is
                ' added to the total after the first total line has already been appended. The log
                ' therefore shows the other files' sum first and the grand total last.
                logText = ResourceStrings.StringTable.GetString(10494) & logText & ResourceStrings.StringTable.GetString(571900) & CStr(cellValue) & ResourceStrings.StringTable.GetString(10494)
                If IsNumeric(cellValue) Then
                    total = total + CDec(cellValue)
                End If
                logText = logText & ResourceStrings.StringTable.GetString(571916) & CStr(total) & GetResourceString(35016)
                ' WriteAllText replaces any earlier log at the same temp path before Shell opens
                ' it, without waiting for the viewer to close.
                IO.File.WriteAllText(logFile, logText)
                Shell(ResourceStrings.StringTable.GetString(571944) & logFile & GetResourceString(21728), AppWinStyle.NormalFocus, False, -1)
            End If

            ' Normal completion restores both application flags. The open-failure path and the
            ' outer Catch restore them separately because they leave early.
            xlapp.ScreenUpdating = True
            xlapp.DisplayAlerts = True
            xlapp = Nothing

        Catch ex As Exception
            ExcelApp.ScreenUpdating = True
            ExcelApp.DisplayAlerts = True
            MsgErr()
        End Try
    End Sub

End Module
End Namespace
