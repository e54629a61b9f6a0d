' Renames the worksheets of one workbook in stages. First, each sheet is marked included or
' excluded according to the scope string FW and the form's inputs. Next, the selected tab of the
' main tab control picks the naming rule that fills newNames for the included sheets. The names
' are then optionally character-replaced and validated, and failures are collected into errInfo.
' Finally, the renames are applied in two passes through temporary names. All per-sheet arrays are
' indexed by sheet position from 1 to sheetCount, and IsModify is only ever set to True here,
' never cleared.
Imports Microsoft.Office.Interop

Partial Public Class ExcelToolboxForm12
    Inherits System.Windows.Forms.Form

#Region "改名"
    ''' <summary>
    ''' Returns an empty string when every rename passed validation; otherwise it returns the
    ''' collected messages wrapped with the workbook name. RangeStr supplies names by sheet position
    ''' for one mode of tab 1, and DZBdic maps an old name to a new name for tab 5.
    ''' </summary>
    Private Function 改名(ByRef WB As Excel.Workbook, FW As String, ByRef RangeStr() As String, ByRef IsModify As Boolean, ByRef DZBdic As Dictionary(Of String, String)) As String
        Dim oldNames() As String = Nothing
        Dim tempNames() As String, newNames() As String
        Dim i As Integer, j As Integer, startNo As Integer, randNo As Integer, cutLen As Integer, sheetCount As Integer
        Dim findText As String, replaceText As String, rest As String, headPart As String, newName As String
        Dim indexList() As String
        Dim isSelected As Boolean
        Dim isIncluded() As Boolean
        Dim serial As Integer = 0
        Dim errInfo As String = ""
        Dim cellValue As Object = Nothing
        Dim includedCount As Integer = 0
        Dim isMatched As Boolean = False
        ' This is read once, before the loop, and decides between a substring match and an exact
        ' match for the 477682 scope.
        Dim fuzzyMatch As Boolean = ReadMhControl(Me).Checked
        Try
            With WB
                sheetCount = GetSheetCount(.Sheets)
                ' The arrays get sheetCount + 1 slots so that positions 1..sheetCount can be used
                ' directly; slot 0 stays unused.
                ReDim oldNames(sheetCount)
                ReDim tempNames(sheetCount)
                ReDim newNames(sheetCount)
                ReDim isIncluded(sheetCount)
                indexList = Nothing
                If FW = LookupString(482860) Then
                    ' Each entry must equal the decimal text of a sheet position. For example,
                    ' "2,5" keeps sheets 2 and 5, because the check below compares against
                    ' CStr(i).
                    indexList = NormalizeSeparators(XHtext.Text).Split(","c)
                End If
                isSelected = False
                For i = 1 To sheetCount
                    oldNames(i) = .Sheets(i).Name
                    ' A sheet starts included unless its name equals LookupString(483910). The
                    ' scope checks below can only clear this flag, never set it again.
                    If oldNames(i) <> LookupString(483910) Then
                        isIncluded(i) = True
                    Else
                        isIncluded(i) = False
                    End If
                    If FW = LookupString(177588) Then
                        ' For the 177588 scope, only sheets whose Visible is something other than
                        ' xlSheetVisible stay included.
                        If .Sheets(i).Visible = Excel.XlSheetVisibility.xlSheetVisible Then
                            isIncluded(i) = False
                        End If
                    End If
                    If FW = LookupString(156612) Then
                        isSelected = False
                        ' Membership is tested by name against the active window's selected sheets
                        ' on the shared Excel application.
                        For Each _excelSheet In ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.SelectedSheets
                            If _excelSheet.Name = oldNames(i) Then
                                isSelected = True
                                Exit For
                            End If
                        Next
                        If Not isSelected Then
                            isIncluded(i) = False
                        End If
                    End If
                    If FW = LookupString(156582) Then
                        ' The up-down value is treated as a single sheet position.
                        If StartRowUpDown.Value <> i Then
                            isIncluded(i) = False
                        End If
                    End If
                    If FW = LookupString(477682) Then
                        isMatched = False
                        If fuzzyMatch Then
                            If InStr(oldNames(i), SHtext.Text) > 0 Then
                                isMatched = True
                            End If
                        Else
                            If oldNames(i) = ReadShTextBox(Me).Text Then
                                isMatched = True
                            End If
                        End If
                        If Not isMatched Then
                            isIncluded(i) = False
                        End If
                    End If
                    If FW = LookupString(482860) Then
                        If Not indexList.Contains(CStr(i)) Then
                            isIncluded(i) = False
                        End If
                    End If
                    ' This counts the sheets that survive the scope filter; tab 0 uses the count
                    ' for descending numbering.
                    If isIncluded(i) Then
                        includedCount = includedCount + 1
                    End If
                Next

                Select Case ReadMainTabControl(Me).SelectedIndex
                    Case 0
                        For i = 1 To sheetCount
                            If isIncluded(i) Then
                                If Achk.Checked Then
                                    newName = SheetNameBox.Text
                                Else
                                    newName = ""
                                End If
                                ' serial counts included sheets in position order. With startNo 5,
                                ' three included sheets and text "S", ascending numbering gives
                                ' S5, S6, S7. Descending numbering gives startNo + includedCount -
                                ' serial, which is 7, 6, 5. ApplyToSelectionRadio places the
                                ' number after the text.
                                startNo = CInt(ReadAzxControl(Me).Value)
                                serial = serial + 1
                                If ReadRowRadio(Me).Checked Then
                                    If ApplyToSelectionRadio.Checked Then
                                        newNames(i) = newName & (serial + startNo - 1)
                                    End If
                                    If ApplyToAllRadio.Checked Then
                                        newNames(i) = (serial + startNo - 1) & newName
                                    End If
                                End If
                                If SelectedFilesRadio.Checked Then
                                    If ApplyToSelectionRadio.Checked Then
                                        newNames(i) = newName & (startNo + includedCount - serial)
                                    End If
                                    If ReadColumnRadio(Me).Checked Then
                                        newNames(i) = (startNo + includedCount - serial) & newName
                                    End If
                                End If
                            End If
                        Next
                    Case 1
                        ' The trimmed text is used as a range address on each sheet.
                        newName = Trim(TargetPathBox.Text)
                        If ReadFirstRadio(Me).Checked Then
                            For i = 1 To sheetCount
                                If isIncluded(i) Then
                                    ' The same address is read on every included sheet. A Nothing
                                    ' or error value leaves newNames(i) empty, which falls back to
                                    ' the old name below.
                                    cellValue = CType(.Sheets(i).Range(newName), Excel.Range).Value
                                    If cellValue IsNot Nothing Then
                                        If Not ExcelToolbox.ToolboxModule.IsErrorValue(cellValue) Then
                                            newNames(i) = CStr(cellValue)
                                        End If
                                    End If
                                    If newNames(i) = "" Then
                                        newNames(i) = oldNames(i)
                                    End If
                                End If
                            Next
                        End If
                        If SecondModeRadio.Checked Then
                            If _excelSheet Is Nothing Then
                                _excelSheet = .ActiveSheet
                            End If
                            Dim checkRange As Excel.Range = _excelSheet.Range(newName)
                            For i = 1 To sheetCount
                                If isIncluded(i) Then
                                    ' Positions beyond the upper bound of RangeStr, or with an
                                    ' empty entry, keep their current name.
                                    If i > UBound(RangeStr) Then
                                        newNames(i) = oldNames(i)
                                    ElseIf RangeStr(i) = "" Then
                                        newNames(i) = oldNames(i)
                                    Else
                                        newNames(i) = RangeStr(i)
                                    End If
                                End If
                            Next
                        End If
                    Case 2
                        For i = 1 To sheetCount
                            If isIncluded(i) Then
                                If AltDelimiterRadio.Checked Then
                                    ' If both options are checked, the suffix assignment runs last
                                    ' and overwrites the prefixed name.
                                    newNames(i) = ReadCzfControl(Me).Text & oldNames(i)
                                End If
                                If ReadChzControl(Me).Checked Then
                                    newNames(i) = oldNames(i) & DelimiterTextBox.Text
                                End If
                            End If
                        Next
                    Case 3
                        ' Removes cutLen characters from the start or from the end of the name.
                        ' For "Sheet12" with cutLen 2, this gives "eet12" or "Sheet1". If cutLen
                        ' is greater than or equal to the length, the result is empty and
                        ' validation later rejects it.
                        cutLen = CInt(ColumnsUpDown.Value)
                        For i = 1 To sheetCount
                            If isIncluded(i) Then
                                newName = oldNames(i)
                                If SortAscendingRadio.Checked Then
                                    If cutLen <= Len(newName) Then
                                        newNames(i) = Strings.Right(newName, Len(newName) - cutLen)
                                    Else
                                        newNames(i) = ""
                                    End If
                                End If
                                If ReadDhzControl(Me).Checked Then
                                    If cutLen <= Len(newName) Then
                                        newNames(i) = Strings.Left(newName, Len(newName) - cutLen)
                                    Else
                                        newNames(i) = ""
                                    End If
                                End If
                            End If
                        Next
                    Case 4
                        findText = ReadEczControl(Me).Text
                        replaceText = FilterTextBox.Text
                        For i = 1 To sheetCount
                            If isIncluded(i) Then
                                newName = ""
                                rest = oldNames(i)
                                ' An empty find text is short-circuited to 0, because InStr with
                                ' an empty search string returns 1 and the loop below would never
                                ' end.
                                j = If(findText = "", 0, InStr(rest, findText))
                                If j = 0 Then
                                    newName = rest
                                Else
                                    ' Replaces every non-overlapping occurrence from left to right
                                    ' without rescanning the inserted text. For "a-b-c" with "-"
                                    ' replaced by "_": j=2 gives head "a" and rest "b-c"; then j=2
                                    ' gives head "b" and rest "c"; the result is "a_b_c".
                                    Do While j > 0
                                        headPart = Strings.Left(rest, j - 1)
                                        rest = Strings.Right(rest, Len(rest) - j - Len(findText) + 1)
                                        newName = newName & headPart & replaceText
                                        j = InStr(rest, findText)
                                    Loop
                                    newName = newName & rest
                                End If
                                newNames(i) = newName
                            End If
                        Next
                    Case 5
                        For i = 1 To sheetCount
                            If isIncluded(i) Then
                                rest = oldNames(i)
                                ' Keys are looked up exactly; names that are not in the dictionary
                                ' keep their current name.
                                If DZBdic.Keys.Contains(rest) Then
                                    newNames(i) = DZBdic(rest)
                                Else
                                    newNames(i) = rest
                                End If
                            End If
                        Next
                End Select

                If ReadSkipHeaderCheck(Me).Checked Then
                    For i = 1 To sheetCount
                        If isIncluded(i) Then
                            newName = newNames(i)
                            For j = 1 To Len(newName)
                                ' Each character of the new name that occurs anywhere in
                                ' LookupString(483960) is replaced in place by LookupString(5242).
                                If InStr(LookupString(483960), Strings.Right(Strings.Left(newName, j), 1)) > 0 Then
                                    newName = Strings.Left(newName, j - 1) & LookupString(5242) & Strings.Right(newName, Len(newName) - j)
                                End If
                            Next
                            newNames(i) = newName
                        End If
                    Next
                End If

                For i = 1 To sheetCount
                    ' This stage runs for every sheet. The sheet named LookupString(483910) always
                    ' adds a message and is excluded. An included sheet is rejected if its name is
                    ' longer than 31 characters (Excel's sheet-name limit), empty, or contains any
                    ' of the nine listed strings.
                    If oldNames(i) = LookupString(483910) Then
                        errInfo = errInfo & LookupString(483992)
                        isIncluded(i) = False
                    ElseIf isIncluded(i) Then
                        newName = newNames(i)
                        If Len(newNames(i)) > 31 Then
                            errInfo = errInfo & LookupString(10836) & i & LookupString(484096) & oldNames(i) & LookupString(484122) & newNames(i) & LookupString(484142)
                            isIncluded(i) = False
                        ElseIf newNames(i) = "" Then
                            errInfo = errInfo & LookupString(10836) & i & LookupString(484202) & oldNames(i) & LookupString(484246)
                            isIncluded(i) = False
                        ElseIf InStr(newName, LookupString(12522)) > 0 Or InStr(newName, LookupString(23786)) > 0 Or InStr(newName, LookupString(23792)) > 0 Or InStr(newName, LookupString(17706)) > 0 Or InStr(newName, LookupString(4082)) > 0 Or InStr(newName, LookupString(21722)) > 0 Or InStr(newName, LookupString(21716)) > 0 Or InStr(newName, LookupString(23774)) > 0 Or InStr(newName, LookupString(23780)) > 0 Then
                            errInfo = errInfo & LookupString(10836) & i & LookupString(484274) & oldNames(i) & LookupString(484122) & newNames(i) & LookupString(484246)
                            isIncluded(i) = False
                        Else
                            ' A duplicate among new names excludes the other sheet j; a clash
                            ' with a name that stays excludes sheet i. Only the first clash
                            ' found is reported per sheet.
                            For j = 1 To sheetCount
                                If j <> i Then
                                    ' The comparison is case-insensitive through
                                    ' CompareMethod.Text. Sheet j keeps its present name when it
                                    ' is excluded or when its new name equals its old one. For
                                    ' example, with sheets "A" and "B" where B is unchanged,
                                    ' renaming sheet 1 to "b" excludes sheet 1.
                                    If (Not isIncluded(j) OrElse newNames(j) = oldNames(j)) AndAlso StrComp(oldNames(j), newName, CompareMethod.Text) = 0 Then
                                        errInfo = errInfo & LookupString(10836) & i & LookupString(484344) & oldNames(i) & LookupString(484372) & newNames(i) & LookupString(484390) & j & LookupString(484400) & oldNames(j) & LookupString(484428)
                                        isIncluded(i) = False
                                        Exit For
                                    ElseIf StrComp(newNames(j), newName, CompareMethod.Text) = 0 Then
                                        errInfo = errInfo & LookupString(10836) & j & LookupString(484344) & oldNames(j) & LookupString(484372) & newNames(j) & LookupString(484390) & i & LookupString(484400) & newNames(i) & LookupString(484428)
                                        isIncluded(j) = False
                                        Exit For
                                    End If
                                End If
                            Next
                        End If
                    End If
                Next

                ' Rnd lies in [0, 1), so after CInt rounding randNo falls between 1 and 1001.
                randNo = CInt(1000 * Rnd() + 1)
                ' The first pass moves every sheet that is changing onto a temporary name built
                ' from LookupString(484490), randNo and the position. This lets swaps such as A↔B
                ' succeed, because no final name is still held by another sheet. The position
                ' suffix keeps the temporary names distinct from each other.
                For i = 1 To sheetCount
                    If isIncluded(i) Then
                        If newNames(i) <> "" Then
                            If oldNames(i) <> newNames(i) Then
                                tempNames(i) = LookupString(484490) & randNo & i
                                .Sheets(i).Name = tempNames(i)
                                IsModify = True
                            End If
                        End If
                    End If
                Next
                ' In the second pass, clashes with names that stay in place were already excluded
                ' during validation, so each final name is free.
                For i = 1 To sheetCount
                    If isIncluded(i) Then
                        If newNames(i) <> "" Then
                            If oldNames(i) <> newNames(i) Then
                                .Sheets(i).Name = newNames(i)
                                IsModify = True
                            End If
                        End If
                    End If
                Next
            End With
        Catch ex As Exception
            ' On any failure, every sheet whose first six characters equal LookupString(484490)
            ' gets its old name back by position; the error is then reported through MsgErr.
            For i = 1 To sheetCount
                If Strings.Left(WB.Sheets(i).Name, 6) = LookupString(484490) Then
                    WB.Sheets(i).Name = oldNames(i)
                End If
            Next
            ExcelTools.ExcelHelper.MsgErr()
        End Try
        If errInfo <> "" Then
            ' The path part is added only when WB.Path is non-empty, and pairs of
            ' LookupString(10494) separate the header from the messages.
            errInfo = LookupString(484506) & WB.Name & LookupString(484514) & IIf(WB.Path <> "", LookupString(483772) & WB.Path & LookupString(17132), "") & LookupString(10494) & LookupString(10494) & errInfo & LookupString(10494) & LookupString(10494)
        End If
        Return errInfo
    End Function
#End Region

End Class
