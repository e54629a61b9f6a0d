' Collects, from a list of worksheets, every row whose cell in a chosen column matches a keyword,
' and stacks those rows on a new sheet placed at the front of the active workbook. Sheet names
' come from ExcelHelper.Keywords and, unless Option1 is checked, workbook paths come from
' ExcelHelper.Entries at the same index. Rows above _selectedIndex in the first sheet are carried
' over as a header, and _rowIndex tracks the last written output row across all sheets. Check
' boxes add label rows per block, a leading hyperlink column, an object on each block's first cell
' and reformatting. Excel alerts and screen updating are off during the run and are restored on
' both success and failure.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports ExcelTools

Partial Public Class ExcelToolboxForm10
    Inherits Form

    Sub 按关键字提取行()
        ' Option1 picks the mode: when checked, each Keywords entry names a sheet of the active
        ' workbook and Entries is not read; otherwise Keywords(i) is a sheet in the workbook file
        ' Entries(i).
        Dim Timecount As Boolean = Option1.Checked
        Dim oFontSize As Object = Nothing
        Dim m As Object = Nothing
        Dim lCountFilterCondition As Integer = 0
        Dim 起始列 As String = ComboBox1.Text
        Dim 关键字 As String = SourceTextBox.Text
        Dim 完全匹配 As Boolean = RadioButton1.Checked
        Dim 有结果 As Boolean = False
        Dim lCurrentRow As Integer = 0
        Dim 自适应行高 As Boolean = CheckBox1.Checked
        Dim mList As New List(Of String)
        Dim 添加链接列 As Boolean = CheckColBZ.Checked
        Dim sTmp1 As String = ""
        Dim frm进度 As New 进度
        Dim xlApp As Excel.Application
        Dim lTarEndRow As Integer
        Dim lMaxCol As Integer
        Dim lKeepRowSpan As Integer
        Dim lTarCurrentRow As Integer
        Dim i As Integer
        Dim lFileCount As Integer
        Dim lSheetCount As Integer
        Dim bHasNewFormat As Boolean
        Dim sTmp0 As String
        Dim sLink, sAddress, sSheet As String
        Dim oRng, oRngPart As Excel.Range
        Dim tmpArr() As Object
        Try
            xlApp = ExcelHelper.ExcelApp
            If Not Timecount Then
                ' The paths are checked only when the active sheet has at most 65536 rows. If any
                ' path's last five characters, lowercased, equal either of two resource strings,
                ' the run stops before a sheet is added.
                If GetRangeCount(CType(xlApp.ActiveSheet, Excel.Worksheet).Rows) <= 65536 Then
                    bHasNewFormat = False
                    lFileCount = UBound(ExcelHelper.Entries)
                    For lCountFilterCondition = 1 To lFileCount
                        If LCase(Strings.Right(ExcelHelper.Entries(lCountFilterCondition), 5)) = DirectCast(BoxInt(58700), String) Or LCase(Strings.Right(ExcelHelper.Entries(lCountFilterCondition), 5)) = ResourceLoader.StringResources.GetString(58714) Then
                            bHasNewFormat = True
                            Exit For
                        End If
                    Next
                    If bHasNewFormat Then
                        MsgBox(BoxInt(158152), MsgBoxStyle.Critical, ResourceLoader.StringResources.GetString(3290))
                        Exit Sub
                    End If
                End If
            End If
            ' A workbook with protected structure can't take the new sheet added below, so the run
            ' ends here.
            If xlApp.ActiveWorkbook.ProtectStructure Then
                MsgBox(ResourceLoader.StringResources.GetString(158304), MsgBoxStyle.Critical, BoxInt(3290))
                Exit Sub
            End If

            ' Despite its name, _sourceSheet is the output, a new sheet placed before the first
            ' sheet.
            _sourceSheet = CType(xlApp.Sheets.Add(xlApp.Sheets(1)), Excel.Worksheet)
            ' The first block is pasted at _selectedIndex, so _rowIndex starts one row above it;
            ' for example, _selectedIndex 2 gives _rowIndex 1.
            _rowIndex = _selectedIndex - 1
            ExcelHelper.ExcelApp.DisplayAlerts = False
            xlApp.ScreenUpdating = False
            frm进度.Show()
            Application.DoEvents()
            lSheetCount = UBound(ExcelHelper.Keywords)
            ' The loop runs from 1 to UBound, so index 0 of Keywords and Entries is never used.
            For lCountFilterCondition = 1 To lSheetCount
                If Timecount Then
                    frm进度.JD2.Text = ExcelHelper.Keywords(lCountFilterCondition)
                    Application.DoEvents()
                    frm进度.Show()
                    _targetSheet = CType(xlApp.Sheets(ExcelHelper.Keywords(lCountFilterCondition)), Excel.Worksheet)
                Else
                    frm进度.JD2.Text = ExcelHelper.Keywords(lCountFilterCondition)
                    Application.DoEvents()
                    frm进度.Show()
                    ' A path equal to _targetWorkbook's reuses that open workbook. Otherwise a
                    ' single extra workbook is held in _sourceWorkbook. It is reused while
                    ' consecutive entries share a path and is closed without saving when the path
                    ' changes.
                    If ExcelHelper.Entries(lCountFilterCondition) = _targetWorkbook.FullName Then
                        _targetSheet = CType(_targetWorkbook.Sheets(ExcelHelper.Keywords(lCountFilterCondition)), Excel.Worksheet)
                    ElseIf _sourceWorkbook IsNot Nothing Then
                        If ExcelHelper.Entries(lCountFilterCondition) <> _sourceWorkbook.FullName Then
                            GC.Collect()
                            _sourceWorkbook.Close(False)
                            _sourceWorkbook = xlApp.Workbooks.Open(ExcelHelper.Entries(lCountFilterCondition))
                            _targetSheet = CType(_sourceWorkbook.Sheets(ExcelHelper.Keywords(lCountFilterCondition)), Excel.Worksheet)
                        Else
                            _targetSheet = CType(_sourceWorkbook.Sheets(ExcelHelper.Keywords(lCountFilterCondition)), Excel.Worksheet)
                        End If
                    Else
                        _sourceWorkbook = xlApp.Workbooks.Open(ExcelHelper.Entries(lCountFilterCondition))
                        _targetSheet = CType(_sourceWorkbook.Sheets(ExcelHelper.Keywords(lCountFilterCondition)), Excel.Worksheet)
                    End If
                End If
                ActivateSheet(_targetSheet)

                ' Only the first sheet supplies the header rows and the font that Check3 applies
                ' later.
                If lCountFilterCondition = 1 Then
                    If _selectedIndex > 1 Then
                        ' Rows 1 through _selectedIndex - 1 of the first sheet go through a
                        ' resource-named method and are then pasted into the same rows of the
                        ' output sheet.
                        CallByName(_targetSheet.Rows(ResourceLoader.StringResources.GetString(158378) & (_selectedIndex - 1)), ResourceLoader.StringResources.GetString(49144), CallType.Method)
                        _sourceSheet.Paste(_sourceSheet.Rows(DirectCast(BoxInt(158378), String) & (_selectedIndex - 1)))
                    End If
                    Try
                        ' Any failure here is swallowed and leaves m or oFontSize as Nothing,
                        ' which later makes Check3 skip that setting.
                        m = CallByName(CallByName(_targetSheet.Cells(_selectedIndex, 1), DirectCast(BoxInt(7732), String), CallType.Get), ResourceLoader.StringResources.GetString(11956), CallType.Get)
                        oFontSize = CallByName(CallByName(_targetSheet.Cells(_selectedIndex, 1), ResourceLoader.StringResources.GetString(7732), CallType.Get), ResourceLoader.StringResources.GetString(7744), CallType.Get)
                    Catch ex As Exception
                    End Try
                End If

                ' The scan stops at the last used row of the column whose letters are in
                ' ComboBox1. If that row is above _selectedIndex, this sheet adds nothing.
                lTarEndRow = ExcelHelper.GetLastRow(_targetSheet, ExcelHelper.ParseColumnIndex(起始列))
                oRngPart = Nothing
                If _selectedIndex <= lTarEndRow Then
                    For lCurrentRow = _selectedIndex To lTarEndRow
                        oRng = _targetSheet.Range(起始列 & lCurrentRow)
                        sTmp0 = ToStringValue(oRng.Value)
                        If sTmp0 IsNot Nothing Then
                            有结果 = False
                            ' Exact mode compares with case. The other mode matches the keyword
                            ' anywhere in the cell, ignoring case, so "ab" matches "xABy".
                            If 完全匹配 Then
                                If sTmp0 = 关键字 Then
                                    有结果 = True
                                End If
                            Else
                                If InStr(LCase(sTmp0), LCase(关键字)) > 0 Then
                                    有结果 = True
                                End If
                            End If
                            If 有结果 Then
                                If 自适应行高 Then
                                    ' With CheckBox1, a merged match takes every row of its merge
                                    ' area; a cell merged over rows 5-7 copies all three rows.
                                    If oRng.MergeCells Is Nothing OrElse oRng.MergeCells = True Then
                                        oRng = oRng.MergeArea.EntireRow
                                    Else
                                        oRng = _targetSheet.Rows(lCurrentRow)
                                    End If
                                Else
                                    oRng = _targetSheet.Rows(lCurrentRow)
                                End If
                                ' Matching rows are gathered into one Union, so each sheet needs
                                ' only one copy and one paste.
                                If oRngPart Is Nothing Then
                                    oRngPart = oRng
                                Else
                                    oRngPart = ExcelHelper.ExcelApp.Union(oRngPart, oRng)
                                End If
                            End If
                        End If
                    Next lCurrentRow

                    If oRngPart IsNot Nothing Then
                        oRngPart.Copy()
                        ' lKeepRowSpan, returned by ZHS, is the number of output rows the block
                        ' takes, and the row arithmetic below depends on it.
                        lKeepRowSpan = ZHS(oRngPart)
                        ' sTmp1 joins a property of the sheet's workbook, a separator string and
                        ' the sheet name. The link pass later splits it on the same separator.
                        sTmp1 = CStr(CallByName(_targetSheet.Parent, ResourceLoader.StringResources.GetString(266380), CallType.Get) & BoxInt(23786) & _targetSheet.Name)
                        ' The block lands in rows _rowIndex+1 through _rowIndex+lKeepRowSpan, for
                        ' example rows 2-4 when _rowIndex is 1 and three rows were copied.
                        _sourceSheet.Paste(_sourceSheet.Rows((_rowIndex + 1) & ResourceLoader.StringResources.GetString(12522) & (_rowIndex + lKeepRowSpan)))
                        ' mList keeps one entry per output row from _selectedIndex on. Pasted rows
                        ' get sTmp1, and label rows get empty strings.
                        If 添加链接列 Then
                            For i = _rowIndex + 1 To _rowIndex + lKeepRowSpan
                                mList.Add(sTmp1)
                            Next
                        End If
                        ' While the copied block is still on the clipboard, the same rows get a
                        ' second resource-named call with xlPasteValuesAndNumberFormats.
                        CallByName(_sourceSheet.Rows((_rowIndex + 1) & DirectCast(BoxInt(12522), String) & (_rowIndex + lKeepRowSpan)), ResourceLoader.StringResources.GetString(158526), CallType.Method, Excel.XlPasteType.xlPasteValuesAndNumberFormats)
                        If Check1.Checked Then
                            ' For Check1, an object reached through a resource-named property of
                            ' the block's first cell is acted on if present. A new one is then
                            ' made with text from two workbook properties and the sheet name, and
                            ' its shape is scaled by 2.5 and 0.7 from the top-left corner.
                            If CallByName(_sourceSheet.Cells(_rowIndex + 1, 1), DirectCast(BoxInt(158568), String), CallType.Get) IsNot Nothing Then
                                CallByName(CallByName(_sourceSheet.Cells(_rowIndex + 1, 1), DirectCast(BoxInt(158568), String), CallType.Get), ResourceLoader.StringResources.GetString(53062), CallType.Method)
                            End If
                            CallByName(_sourceSheet.Cells(_rowIndex + 1, 1), ResourceLoader.StringResources.GetString(158586), CallType.Method, BoxInt(158610) & CallByName(_targetSheet.Parent, ResourceLoader.StringResources.GetString(11956), CallType.Get) & ControlChars.Lf & BoxInt(158626) & CallByName(_targetSheet.Parent, ResourceLoader.StringResources.GetString(158642), CallType.Get) & ControlChars.Lf & ResourceLoader.StringResources.GetString(158654) & _targetSheet.Name)
                            CallByName(CallByName(CallByName(_sourceSheet.Cells(_rowIndex + 1, 1), DirectCast(BoxInt(158568), String), CallType.Get), DirectCast(BoxInt(158672), String), CallType.Get), ResourceLoader.StringResources.GetString(158686), CallType.Method, 2.5, MsoTriState.msoFalse, MsoScaleFrom.msoScaleFromTopLeft)
                            CallByName(CallByName(CallByName(_sourceSheet.Cells(_rowIndex + 1, 1), ResourceLoader.StringResources.GetString(158568), CallType.Get), DirectCast(BoxInt(158672), String), CallType.Get), ResourceLoader.StringResources.GetString(158710), CallType.Method, 0.7, MsoTriState.msoFalse, MsoScaleFrom.msoScaleFromTopLeft)
                        End If
                        If Check4.Checked Then
                            ' Check4 puts a label row holding the sheet name and a separator
                            ' before each block. After the first block a spare row already sits at
                            ' _rowIndex, so the label only fills it. Before any block exists, a
                            ' row is inserted at _selectedIndex, which pushes the block down by
                            ' one.
                            If _rowIndex > _selectedIndex Then
                                CallByName(_sourceSheet.Cells(_rowIndex, 1), ResourceLoader.StringResources.GetString(38136), CallType.Let, _targetSheet.Name & DirectCast(BoxInt(12522), String))
                            Else
                                CallByName(_sourceSheet.Rows(_selectedIndex), ResourceLoader.StringResources.GetString(49118), CallType.Method)
                                CallByName(_sourceSheet.Cells(_selectedIndex, 1), ResourceLoader.StringResources.GetString(38136), CallType.Let, _targetSheet.Name & ResourceLoader.StringResources.GetString(12522))
                                _rowIndex = _rowIndex + 1
                                ' The inserted label row sits above the block, so its empty link
                                ' entry goes before the block's entries.
                                If 添加链接列 Then
                                    mList.Insert(mList.Count - lKeepRowSpan, "")
                                End If
                            End If
                            ' One more row is reserved for the next sheet's label. With
                            ' _selectedIndex 2 and a 3-row block, the label is in row 2, the block
                            ' in rows 3-5, and row 6 is reserved.
                            _rowIndex = _rowIndex + 1
                            If 添加链接列 Then
                                mList.Add("")
                            End If
                        End If
                        ' _rowIndex moves past the block so the next sheet pastes below it.
                        _rowIndex = _rowIndex + lKeepRowSpan
                    End If
                End If
            Next lCountFilterCondition

            frm进度.Close()
            _sourceSheet.Rows.Hidden = False
            lMaxCol = ExcelHelper.GetLastColumn(_sourceSheet)
            CallByName(CallByName(_sourceSheet.Parent, DirectCast(BoxInt(266400), String), CallType.Get, 1), ResourceLoader.StringResources.GetString(266418), CallType.Let, False)
            ' With Check4, the last reserved label row is never filled, so _rowIndex steps back
            ' onto the last block row.
            If Check4.Checked Then
                _rowIndex = _rowIndex - 1
            End If
            ' Post-processing is skipped when _rowIndex is 0, for example with start row 1 and no
            ' matches.
            If _rowIndex > 0 Then
                ' oRngPart covers the output body from _selectedIndex to the last written row,
                ' across the columns used before any link column is inserted.
                oRngPart = _sourceSheet.Range(_sourceSheet.Cells(_selectedIndex, 1), _sourceSheet.Cells(_rowIndex, lMaxCol))
                If 添加链接列 Then
                    ' A new first column is inserted and a resource-named property is set to 30.
                    ' mList is then written down that column from _selectedIndex, one entry per
                    ' row.
                    CallByName(_sourceSheet.Columns(1), DirectCast(BoxInt(44174), String), CallType.Method)
                    CallByName(_sourceSheet.Columns(1), DirectCast(BoxInt(9766), String), CallType.Let, 30)
                    tmpArr = DirectCast(mList.ToArray(), Object())
                    _sourceSheet.Range(_sourceSheet.Cells(_selectedIndex, 1), _sourceSheet.Cells(_rowIndex, 1)).Value = ExcelHelper.ToTwoDimensionalArray(tmpArr)
                    sLink = ""
                    sAddress = ""
                    sSheet = ""
                    For lTarCurrentRow = _selectedIndex To _rowIndex
                        sLink = mList(lTarCurrentRow - _selectedIndex)
                        If sLink <> "" Then
                            ' Each non-empty entry is split on the separator that built it. The
                            ' first part is the link address, the second is the sheet name placed
                            ' between two resource strings as the sub-address, and the entry
                            ' itself is the display text.
                            sAddress = DirectCast(DirectCast(ExcelHelper.SplitText(sLink, ResourceLoader.StringResources.GetString(23786)), Object())(0), String)
                            sSheet = ExcelHelper.SplitText(sLink, ResourceLoader.StringResources.GetString(23786))(1)
                            _sourceSheet.Hyperlinks.Add(_sourceSheet.Cells(lTarCurrentRow, 1), sAddress, ResourceLoader.StringResources.GetString(19512) & sSheet & ResourceLoader.StringResources.GetString(266454), , sLink)
                        End If
                    Next
                    ' When header rows exist, the cell just above the column's first body row gets
                    ' a resource value.
                    If _selectedIndex > 1 Then
                        CallByName(_sourceSheet.Cells(_selectedIndex - 1, 1), DirectCast(BoxInt(10206), String), CallType.Let, BoxInt(266466))
                    End If
                End If
                ' Check3 clears the body's formats, reapplies the font captured from the first
                ' sheet's start row, and draws thin continuous borders.
                If Check3.Checked Then
                    oRngPart.ClearFormats()
                    If m IsNot Nothing Then
                        oRngPart.Font.Name = m
                    End If
                    If oFontSize IsNot Nothing Then
                        oRngPart.Font.Size = oFontSize
                    End If
                    oRngPart.Borders.LineStyle = Excel.XlLineStyle.xlContinuous
                    oRngPart.Borders.Weight = Excel.XlBorderWeight.xlThin
                End If
            End If
            ' Clearing CutCopyMode drops the copied block before screen updating and alerts are
            ' turned back on.
            xlApp.CutCopyMode = False
            xlApp.ScreenUpdating = True
            ExcelHelper.ExcelApp.DisplayAlerts = True
            ' Entries and Keywords are set to Nothing only on success, so they must be filled
            ' again before the next run. The error path leaves them as they were.
            ExcelHelper.Entries = Nothing
            ExcelHelper.Keywords = Nothing
            ActivateSheet(_sourceSheet)
            MsgBox(BoxInt(266478), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
            xlApp = Nothing
            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
            ' On failure the extra workbook is closed without saving, and an output sheet that was
            ' already added is not removed.
            If _sourceWorkbook IsNot Nothing Then
                _sourceWorkbook.Close(False)
                _sourceWorkbook = Nothing
            End If
            If frm进度 IsNot Nothing Then
                frm进度.Close()
            End If
            ExcelHelper.ExcelApp.ScreenUpdating = True
            ExcelHelper.ExcelApp.DisplayAlerts = True
            ExcelHelper.MsgErr()
        End Try

    End Sub

End Class
