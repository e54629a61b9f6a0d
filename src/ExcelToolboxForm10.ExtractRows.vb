' Builds a new sheet, placed before the first sheet of the active workbook, that stacks the same
' row block from each sheet listed in ExcelHelper.Keywords. Those sheets come from the active
' workbook or from the workbooks in ExcelHelper.Entries. At most one extra workbook is held open
' in _sourceWorkbook at a time; it is swapped whenever the next entry names another file.
' _rowIndex tracks the last filled row of the new sheet, and linkList keeps one label per row from
' _selectedIndex onward. After the loop, that list feeds the hyperlinks; the optional formatting
' is then applied, and both shared lists are cleared.
Imports EXCEL = Microsoft.Office.Interop.Excel
Imports ExcelTools

Partial Public Class ExcelToolboxForm10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the same row range from each listed sheet into one new sheet. Keywords(i) names the
    ''' sheet and Entries(i) names its workbook; both are read from index 1. Any exception closes
    ''' the extra workbook without saving, turns screen updating and alerts back on and is shown.
    ''' </summary>
    Public Sub 提取指定行()
        Dim isCurrentBook As Boolean
        Dim lastColumn As Integer
        Dim fontSize As Object
        Dim fontName As Object
        ' Holds one entry per output row, starting at _selectedIndex: a label for each copied row,
        ' or "" for a separator row. The link loop after the copy loop reads it by the offset row
        ' - _selectedIndex.
        Dim linkList As List(Of String)
        Dim addLinks As Boolean
        Dim sourceLabel As String
        Dim copyRange As EXCEL.Range
        Dim rowAddress As String
        Dim rowCount As Integer
        Dim hasNewFormat As Boolean
        Dim entryUpper As Integer
        Dim entryIndex As Integer
        Dim keywordUpper As Integer
        Dim index As Integer
        Dim linkRow As Integer
        Dim linkAddress As String
        Dim subAddress As String
        Dim row As Integer
        Dim linkText As String
        Dim values As Object()
        Dim od As EXCEL.Application
        Dim jindu As 进度

        isCurrentBook = Option1.Checked
        lastColumn = 0
        fontSize = Nothing
        fontName = Nothing
        linkList = New List(Of String)
        addLinks = CheckColBZ.Checked
        sourceLabel = ""
        copyRange = Nothing
        jindu = New 进度()

        Try
            od = ExcelHelper.ExcelApp

            If Not isCurrentBook Then
                ' The active sheet has at most 65536 rows, the row limit of the older Excel grid.
                ' In that case, any listed workbook whose path ends, lower-cased over its last
                ' five characters, in either resource string stops the run before anything is
                ' changed.
                If GetRangeCount(CType(od.ActiveSheet, EXCEL.Worksheet).Rows) <= 65536 Then
                    hasNewFormat = False
                    entryUpper = UBound(ExcelHelper.Entries)
                    For entryIndex = 1 To entryUpper
                        If LCase(Strings.Right(ExcelHelper.Entries(entryIndex), 5)) = ResourceLoader.StringResources.GetString(58700) Or LCase(Strings.Right(ExcelHelper.Entries(entryIndex), 5)) = ResourceLoader.StringResources.GetString(58714) Then
                            hasNewFormat = True
                            Exit For
                        End If
                    Next
                    If hasNewFormat Then
                        MsgBox(ResourceLoader.StringResources.GetString(158152), MsgBoxStyle.Critical, BoxInt(3290))
                        Exit Sub
                    End If
                End If
            End If

            ' Adding the new sheet needs an unprotected workbook structure, so the run stops here
            ' rather than failing part way.
            If od.ActiveWorkbook.ProtectStructure Then
                MsgBox(ResourceLoader.StringResources.GetString(158304), MsgBoxStyle.Critical, BoxInt(3290))
                Exit Sub
            End If

            '直接创建新工作表
            _sourceSheet = od.Sheets.Add(od.Sheets(1))
            ' Starting one row above _selectedIndex makes the first block land at _selectedIndex,
            ' because each paste begins at _rowIndex + 1.
            _rowIndex = _selectedIndex - 1
            ExcelHelper.ExcelApp.DisplayAlerts = False
            od.ScreenUpdating = False
            jindu.Show()
            Application.DoEvents()
            rowAddress = txtRow.Text
            rowCount = 0

            keywordUpper = UBound(ExcelHelper.Keywords)
            For index = 1 To keywordUpper
                jindu.JD2.Text = ExcelHelper.Keywords(index)
                Application.DoEvents()
                jindu.Show()

                ' A listed workbook that equals _targetWorkbook is used directly. Any other path
                ' reuses _sourceWorkbook when the path matches; otherwise that workbook is closed
                ' unsaved and the new one opened, so only consecutive entries for the same file
                ' avoid a reopen.
                If isCurrentBook Then
                    _targetSheet = od.Sheets(ExcelHelper.Keywords(index))
                ElseIf ExcelHelper.Entries(index) = _targetWorkbook.FullName Then
                    _targetSheet = _targetWorkbook.Sheets(ExcelHelper.Keywords(index))
                ElseIf _sourceWorkbook Is Nothing Then
                    _sourceWorkbook = od.Workbooks.Open(ExcelHelper.Entries(index))
                    _targetSheet = _sourceWorkbook.Sheets(ExcelHelper.Keywords(index))
                ElseIf ExcelHelper.Entries(index) <> _sourceWorkbook.FullName Then
                    GC.Collect()
                    _sourceWorkbook.Close(False)
                    _sourceWorkbook = od.Workbooks.Open(ExcelHelper.Entries(index))
                    _targetSheet = _sourceWorkbook.Sheets(ExcelHelper.Keywords(index))
                Else
                    _targetSheet = _sourceWorkbook.Sheets(ExcelHelper.Keywords(index))
                End If

                ActivateSheet(_targetSheet)

                If index = 1 Then
                    ' Only the first sheet supplies the rows above _selectedIndex. They are copied
                    ' into the same rows of the new sheet. The font of cell (_selectedIndex, 1) is
                    ' also read from the first sheet only; if that read fails, both values stay
                    ' Nothing and the Check3 step skips them.
                    If _selectedIndex > 1 Then
                        CallByName(_targetSheet.Rows(ResourceLoader.StringResources.GetString(158378) & (_selectedIndex - 1)), ResourceLoader.StringResources.GetString(49144), CallType.Method)
                        _sourceSheet.Paste(_sourceSheet.Rows(ResourceLoader.StringResources.GetString(158378) & (_selectedIndex - 1)))
                    End If
                    Try
                        fontName = CallByName(CallByName(_targetSheet.Cells(_selectedIndex, 1), ResourceLoader.StringResources.GetString(7732), CallType.Get), CStr(BoxInt(11956)), CallType.Get)
                        fontSize = CallByName(CallByName(_targetSheet.Cells(_selectedIndex, 1), CStr(BoxInt(7732)), CallType.Get), ResourceLoader.StringResources.GetString(7744), CallType.Get)
                    Catch ex As Exception
                    End Try
                End If

                copyRange = _targetSheet.Range(rowAddress).EntireRow
                ' rowCount is fixed by the first sheet's range and reused for every later sheet,
                ' so all blocks have the same height.
                If rowCount = 0 Then
                    rowCount = ZHS(copyRange)
                End If
                copyRange.Copy()
                ' The label is a workbook property, then a resource separator, then the sheet
                ' name. The link loop splits it at the same separator into address and
                ' sub-address.
                sourceLabel = CStr(CallByName(_targetSheet.Parent, ResourceLoader.StringResources.GetString(266380), CallType.Get) & ResourceLoader.StringResources.GetString(23786) & _targetSheet.Name)
                _sourceSheet.Paste(_sourceSheet.Rows((_rowIndex + 1) & ResourceLoader.StringResources.GetString(12522) & (_rowIndex + rowCount)))

                If addLinks Then
                    For linkRow = _rowIndex + 1 To _rowIndex + rowCount
                        linkList.Add(sourceLabel)
                    Next
                End If

                ' Pastes the block again into the same rows with xlPasteValuesAndNumberFormats,
                ' through a member called by name, so the new sheet keeps values and number
                ' formats.
                CallByName(_sourceSheet.Rows((_rowIndex + 1) & ResourceLoader.StringResources.GetString(12522) & (_rowIndex + rowCount)), CStr(BoxInt(158526)), CallType.Method, EXCEL.XlPasteType.xlPasteValuesAndNumberFormats)

                If Check1.Checked Then
                    If CallByName(_sourceSheet.Cells(_rowIndex + 1, 1), ResourceLoader.StringResources.GetString(158568), CallType.Get) IsNot Nothing Then
                        CallByName(CallByName(_sourceSheet.Cells(_rowIndex + 1, 1), ResourceLoader.StringResources.GetString(158568), CallType.Get), ResourceLoader.StringResources.GetString(53062), CallType.Method)
                    End If
                    ' Builds three lines of text from two workbook properties and the sheet name,
                    ' then scales the created object's shape by 2.5 and 0.7 from the top-left
                    ' corner.
                    CallByName(_sourceSheet.Cells(_rowIndex + 1, 1), CStr(BoxInt(158586)), CallType.Method, BoxInt(158610) & CallByName(_targetSheet.Parent, CStr(BoxInt(11956)), CallType.Get) & vbLf & BoxInt(158626) & CallByName(_targetSheet.Parent, ResourceLoader.StringResources.GetString(158642), CallType.Get) & vbLf & ResourceLoader.StringResources.GetString(158654) & _targetSheet.Name)
                    CallByName(CallByName(CallByName(_sourceSheet.Cells(_rowIndex + 1, 1), ResourceLoader.StringResources.GetString(158568), CallType.Get), ResourceLoader.StringResources.GetString(158672), CallType.Get), ResourceLoader.StringResources.GetString(158686), CallType.Method, 2.5, Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoScaleFrom.msoScaleFromTopLeft)
                    CallByName(CallByName(CallByName(_sourceSheet.Cells(_rowIndex + 1, 1), CStr(BoxInt(158568)), CallType.Get), ResourceLoader.StringResources.GetString(158672), CallType.Get), CStr(BoxInt(158710)), CallType.Method, 0.7, Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoScaleFrom.msoScaleFromTopLeft)
                End If

                If Check4.Checked Then
                    ' After the first block, _rowIndex already passes _selectedIndex, so only the
                    ' first block inserts a row. Example with _selectedIndex 3 and rowCount 2:
                    ' block 1 is pasted to rows 3-4, a row is inserted at 3 for the name, and the
                    ' block moves to 4-5. Row 6 is left free, and block 2 goes to rows 7-8 with
                    ' its name written into row 6.
                    If _rowIndex > _selectedIndex Then
                        CallByName(_sourceSheet.Cells(_rowIndex, 1), CStr(BoxInt(38136)), CallType.Let, _targetSheet.Name & CStr(BoxInt(12522)))
                    Else
                        CallByName(_sourceSheet.Rows(_selectedIndex), ResourceLoader.StringResources.GetString(49118), CallType.Method)
                        CallByName(_sourceSheet.Cells(_selectedIndex, 1), ResourceLoader.StringResources.GetString(38136), CallType.Let, _targetSheet.Name & CStr(BoxInt(12522)))
                        _rowIndex = _rowIndex + 1
                        If addLinks Then
                            ' Each added row also gets an empty link entry. This keeps the list
                            ' length equal to the rows from _selectedIndex to _rowIndex, which the
                            ' link loop reads by row. The inserted row sits above the block, so its
                            ' entry goes before the block's entries.
                            linkList.Insert(linkList.Count - rowCount, "")
                        End If
                    End If
                    ' Reserves the row after this block; the next block writes its sheet name
                    ' there.
                    _rowIndex = _rowIndex + 1
                    If addLinks Then
                        linkList.Add("")
                    End If
                End If

                ' Moves past the block. In the example, _rowIndex goes 2, 3, 4 and then 6 after
                ' block 1, and reaches 9 after block 2.
                _rowIndex = _rowIndex + rowCount
            Next

            jindu.Close()
            _sourceSheet.Rows.Hidden = False
            lastColumn = ExcelHelper.GetLastColumn(_sourceSheet)
            CallByName(CallByName(_sourceSheet.Parent, CStr(BoxInt(266400)), CallType.Get, 1), ResourceLoader.StringResources.GetString(266418), CallType.Let, False)

            ' The last block also reserved a trailing row that no name fills, so it is dropped
            ' from the range. In the example, _rowIndex ends at 8.
            If Check4.Checked Then
                _rowIndex = _rowIndex - 1
            End If

            If _rowIndex > 0 Then
                copyRange = _sourceSheet.Range(_sourceSheet.Cells(_selectedIndex, 1), _sourceSheet.Cells(_rowIndex, lastColumn))

                If addLinks Then
                    ' Inserts a new first column, width 30, for the labels, and fills it as one
                    ' two-dimensional array. Entries past _rowIndex, such as the trailing
                    ' separator entry, fall outside that range.
                    CallByName(_sourceSheet.Columns(1), ResourceLoader.StringResources.GetString(44174), CallType.Method)
                    CallByName(_sourceSheet.Columns(1), CStr(BoxInt(9766)), CallType.Let, 30)
                    values = CType(linkList.ToArray(), Object())
                    _sourceSheet.Range(_sourceSheet.Cells(_selectedIndex, 1), _sourceSheet.Cells(_rowIndex, 1)).Value = ExcelHelper.ToTwoDimensionalArray(values)
                    linkText = ""
                    linkAddress = ""
                    subAddress = ""
                    For row = _selectedIndex To _rowIndex
                        linkText = linkList(row - _selectedIndex)
                        If linkText <> "" Then
                            ' Everything before the separator becomes the link address; everything
                            ' after it is wrapped in resource text to form the sub-address. The
                            ' full label is the link's display text. Separator rows hold "" and
                            ' get no link.
                            linkAddress = CStr(CType(ExcelHelper.SplitText(linkText, ResourceLoader.StringResources.GetString(23786)), Object())(0))
                            subAddress = ExcelHelper.SplitText(linkText, ResourceLoader.StringResources.GetString(23786))(1)
                            _sourceSheet.Hyperlinks.Add(_sourceSheet.Cells(row, 1), linkAddress, ResourceLoader.StringResources.GetString(19512) & subAddress & ResourceLoader.StringResources.GetString(266454), , linkText)
                        End If
                    Next
                    ' The row just above the data, from the first sheet's header rows, receives a
                    ' heading value in the new label column.
                    If _selectedIndex > 1 Then
                        CallByName(_sourceSheet.Cells(_selectedIndex - 1, 1), CStr(BoxInt(10206)), CallType.Let, BoxInt(266466))
                    End If
                End If

                ' Formats are reset across rows _selectedIndex to _rowIndex. The font taken from
                ' the first sheet is then restored, and thin continuous borders are drawn.
                If Check3.Checked Then
                    copyRange.ClearFormats()
                    If fontName IsNot Nothing Then
                        copyRange.Font.Name = fontName
                    End If
                    If fontSize IsNot Nothing Then
                        copyRange.Font.Size = fontSize
                    End If
                    copyRange.Borders.LineStyle = EXCEL.XlLineStyle.xlContinuous
                    copyRange.Borders.Weight = EXCEL.XlBorderWeight.xlThin
                End If
            End If

            ' Clears the copy marquee left by the last Copy. Emptying Entries and Keywords means
            ' every run needs freshly filled lists.
            od.CutCopyMode = False
            od.ScreenUpdating = True
            ExcelHelper.ExcelApp.DisplayAlerts = True
            ExcelHelper.Entries = Nothing
            ExcelHelper.Keywords = Nothing
            _sourceSheet.Activate()
            MsgBox(ResourceLoader.StringResources.GetString(266530), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
            od = Nothing
            GC.Collect(GC.MaxGeneration)
        Catch ex As Exception
            ' Setting _sourceWorkbook to Nothing makes the next run open its workbooks again
            ' instead of reusing this one.
            If _sourceWorkbook IsNot Nothing Then
                _sourceWorkbook.Close(False)
                _sourceWorkbook = Nothing
            End If
            If jindu IsNot Nothing Then
                jindu.Close()
            End If
            ExcelHelper.ExcelApp.ScreenUpdating = True
            ExcelHelper.ExcelApp.DisplayAlerts = True
            ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
