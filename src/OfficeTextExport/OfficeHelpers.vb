' Fills a Word document from an Excel workbook. ExportCellsToDocument repeats a wildcard Find
' through the Word selection and parses each matched placeholder into a sheet name, a cell address
' and optional flags. It checks the placeholder against the workbook, then replaces it with the
' cell's value, formatted by the cell's local number format, as boxed per-character text through
' WriteBoxedText, as an inline picture, or as plain text. ReadCellText separately walks an
' expression string, swaps each non-numeric token for the referenced cell's value, and ends with
' the active cell's formatted value; every non-empty text constant comes by integer key through
' LookupString.
Imports EXCEL必备工具箱
Imports Microsoft.Office.Interop
Namespace Global.OfficeTextExport
Partial Module OfficeHelpers
    ''' <summary>
    ''' Module-level and shared across calls: ReadCellText overwrites it for each referenced cell
    ''' and leaves the active cell's number format in it at the end.
    ''' </summary>
    Private Strformat As String = ""

    '添加一个公式求值的功能，就是将EXCEL可以直接互换的公式转化成数值
    Public Function ReadCellText(ByRef s As String) As String
        ' s is scanned one character at a time: k marks where the current token starts, Brr is
        ' True inside a run of delimiter characters (the seven LookupString keys tested below),
        ' and B collects the output; s is only read despite being ByRef.
        Dim i, k, iEnd, Arr As Integer
        Dim B, Ss, Sc As String
        Dim Brr As Boolean
        Dim myCell As Object
        Dim Rp As Excel.Range
        i = 1
        B = ""
        Sc = ""
        Brr = False
        k = 0
        Do While i <= Len(s)
            ' Left takes the first i characters and Right keeps the last of them, so Sc is the
            ' i-th character (1-based).
            Sc = Right(Left(s, i), 1)
            If Brr Then
                ' Further delimiters in a run are copied through; the first non-delimiter ends the
                ' run and becomes the start k of the next token.
                If Sc = LookupString(21876) Or Sc = LookupString(10506) Or Sc = LookupString(42582) Or Sc = LookupString(42588) Or Sc = LookupString(3764) Or Sc = LookupString(3758) Or Sc = LookupString(42576) Then
                    B = B & Sc
                Else
                    Brr = False
                    k = i
                End If
            ElseIf Sc = LookupString(21876) Or Sc = LookupString(10506) Or Sc = LookupString(42582) Or Sc = LookupString(42588) Or Sc = LookupString(3764) Or Sc = LookupString(3758) Or Sc = LookupString(42576) Then
                Brr = True
                ' A delimiter after text closes the token from k to i-1. Example: k=1 and a
                ' delimiter at i=4 give iEnd=3 and Ss = Right(Left(s,3), 3), characters 1 to 3. A
                ' leading delimiter gives iEnd=0 and an empty Ss, so nothing is looked up.
                iEnd = i - 1
                Ss = Right(Left(s, iEnd), iEnd - k + 1)
                If Ss <> "" And Not IsNumeric(Ss) Then
                    '将$B$1等地址值取值，转化成单元格的值
                    Arr = InStr(1, Ss, LookupString(57470), CompareMethod.Binary)
                    ' A token holding the LookupString(57470) separator is split at its first
                    ' occurrence into sheet name and address and read late-bound through
                    ' CallByName; otherwise Application.Range resolves the address against the
                    ' active sheet.
                    If Arr > 0 Then
                        myCell = CallByName(ExcelTools.ExcelHelper.ExcelApp.Sheets(Left(Ss, Arr - 1)), LookupString(624), CallType.Get, Right(Ss, Len(Ss) - Arr))
                        Strformat = CStr(CallByName(myCell, LookupString(252794), CallType.Get))
                        ' Only when the first 8 characters of the number format equal
                        ' LookupString(210730) is the value formatted with that string; any other
                        ' format yields the plain CStr of the value.
                        If Left(Strformat, 8) <> LookupString(210730) Then
                            Ss = CStr(CallByName(myCell, LookupString(6006), CallType.Get))
                        Else
                            Strformat = LookupString(210730)
                            Ss = Format(CallByName(myCell, LookupString(6006), CallType.Get), Strformat)
                        End If
                        myCell = Nothing
                    Else
                        Rp = ExcelTools.ExcelHelper.ExcelApp.Range(Ss)
                        Strformat = CStr(Rp.NumberFormat)
                        If Left(Strformat, 8) <> LookupString(210730) Then
                            Ss = CStr(Rp.Value)
                        Else
                            Strformat = LookupString(210730)
                            Ss = Format(Rp.Value, Strformat)
                        End If
                        Rp = Nothing
                    End If
                End If
                ' The resolved or unchanged token is written followed by the delimiter that closed
                ' it.
                B = B & Ss & Sc
            ElseIf i = 1 Then
                k = 1
            End If
            i = i + 1
        Loop

        '获得单元格格式,做为显示使用
        Strformat = CStr(ExcelTools.ExcelHelper.ExcelApp.ActiveCell.NumberFormat)
        ' Text after the last delimiter is never resolved as a token; the active cell's value
        ' completes the result instead, formatted with its number format minus one trailing
        ' LookupString(3752) if present.
        If Right(Trim(Strformat), 1) = LookupString(3752) Then
            Strformat = Left(Trim(Strformat), Len(Trim(Strformat)) - 1)
        End If
        ReadCellText = B & Format(ExcelTools.ExcelHelper.ExcelApp.ActiveCell.Value, Strformat)

    End Function

    ''' <summary>
    ''' Each match of the wildcard pattern LookupString(254428) is either highlighted red when it
    ''' fails validation, coloured red when its value's type is not accepted, or replaced by the
    ''' cell value. With a non-empty Strinput, placeholders may name no sheet and hold no digits,
    ''' Strinput is appended to their address, and their number after LookupString(65002) is
    ''' compared with IItem and ICount.
    ''' </summary>
    Public Sub ExportCellsToDocument(ByRef appword As Word.Application, ByRef worddoc As Word.Document, ByRef xlbook As Excel.Workbook, Optional Strinput As String = "", Optional IItem As Integer = 1, Optional ICount As Integer = 1)
        Dim II As Integer
        Dim Rw, Strsht As String
        Dim vValue As Object
        Dim Yy As String
        Dim Rng As Excel.Range
        Dim Berror, Bfound As Boolean
        Dim ShtName, Rangestr As String
        Dim Bborder, Bpicture As Boolean
        Dim Wdht As Single
        Dim IRow As Integer
        Dim fd As Word.Find
        Dim Ncount As Integer
        Dim strCell As String
        Dim J As Integer
        Dim StrPath, StrPic As String
        Dim DtValue As Date

        Bborder = False
        Bpicture = False
        Wdht = 0
        IRow = 1
        ' Selection.Find is used so that each successful Execute selects the match, which the loop
        ' body then reads and overwrites.
        fd = appword.Selection.Find
        fd.ClearFormatting()
        fd.Text = LookupString(254428)
        fd.MatchWildcards = True

        Do While fd.Execute()
            ' Flags are reset per placeholder so options never carry over from the previous match.
            Berror = False
            Bborder = False
            Bpicture = False
            Wdht = 0
            IRow = 1
            Rw = appword.Selection.Text
            Rw = Mid(Rw, 2, Len(Rw) - 2)
            ' A 4-character LookupString(254442) prefix selects boxed output and is removed so the
            ' rest parses like an ordinary placeholder.
            If Left(Rw, 4) = LookupString(254442) Then
                Bborder = True
                Rw = Right(Rw, Len(Rw) - 4)
            End If
            ' A 2-character LookupString(40116) prefix selects picture output, optionally followed
            ' by a 2-character LookupString(254454) prefix.
            If Left(Rw, 2) = LookupString(40116) Then
                Bpicture = True
                Rw = Right(Rw, Len(Rw) - 2)
                If Left(Rw, 2) = LookupString(254454) Then
                    Rw = Right(Rw, Len(Rw) - 2)
                End If
                If InStr(Rw, LookupString(254462)) > 0 Then
                    ' Val of the text before LookupString(254462) is the picture width in
                    ' centimetres. Example: with the marker at position 3, characters 1-2 are read
                    ' and Right keeps Len(Rw)-5 characters, dropping the marker position and the
                    ' two after it.
                    Wdht = CSng(Val(Left(Rw, InStr(Rw, LookupString(254462)) - 1)))
                    Rw = Right(Rw, Len(Rw) - InStr(Rw, LookupString(254462)) - 2)
                End If
            End If
            ' The number after LookupString(65002) becomes IRow (Val gives 0 for non-numeric text)
            ' and the placeholder is cut before the marker; without it IRow stays 1.
            If InStr(Rw, LookupString(65002)) > 0 Then
                IRow = CInt(Val(Right(Rw, Len(Rw) - InStr(Rw, LookupString(65002)))))
                Rw = Left(Rw, InStr(Rw, LookupString(65002)) - 1)
            End If
            If InStr(Rw, LookupString(254472)) > 0 Then
                ' Each Mid statement rewrites only the first occurrence, one character long, so
                ' the checks below see LookupString(62228), LookupString(57470) or
                ' LookupString(1374) in its place.
                Mid(Rw, InStr(Rw, LookupString(254472)), 1) = LookupString(62228)
            End If
            If InStr(Rw, LookupString(254478)) > 0 Then
                Mid(Rw, InStr(Rw, LookupString(254478)), 1) = LookupString(62228)
            End If
            If InStr(Rw, LookupString(254484)) > 0 Then
                Mid(Rw, InStr(Rw, LookupString(254484)), 1) = LookupString(57470)
            End If
            If InStr(Rw, LookupString(169948)) > 0 Then
                Mid(Rw, InStr(Rw, LookupString(169948)), 1) = LookupString(1374)
            End If
            If InStr(Rw, LookupString(6020)) > 0 Or InStr(Rw, LookupString(6026)) < 0 Then
                Berror = True
            End If

            If InStr(Rw, LookupString(57470)) > 0 And Not Berror Then
                If Strinput = "" Then
                    ' The sheet name before the separator, with one LookupString(62228) removed
                    ' from each end, must equal the LookupString(1356) property of one of the
                    ' workbook's worksheets; with Strinput set, any sheet-qualified placeholder is
                    ' rejected.
                    Strsht = Left(Rw, InStr(Rw, LookupString(57470)) - 1)
                    If Left(Strsht, 1) = LookupString(62228) Then
                        Strsht = Right(Strsht, Len(Strsht) - 1)
                    End If
                    If Right(Strsht, 1) = LookupString(62228) Then
                        Strsht = Left(Strsht, Len(Strsht) - 1)
                    End If
                    Bfound = False
                    Ncount = xlbook.Worksheets.Count
                    For II = 1 To Ncount
                        If CallByName(xlbook.Worksheets(II), LookupString(1356), CallType.Get) = Strsht Then
                            Bfound = True
                            Exit For
                        End If
                    Next
                    If Not Bfound Then
                        Berror = True
                    End If
                Else
                    Berror = True
                End If
            End If

            ' A LookupString(1374) character, including one produced by the substitution above,
            ' invalidates the placeholder.
            If InStr(Rw, LookupString(1374)) > 0 And Not Berror Then
                Berror = True
            End If
            If Not Berror Then
                If InStr(Rw, LookupString(57470)) > 0 Then
                    Strsht = Right(Rw, Len(Rw) - InStr(Rw, LookupString(57470)))
                Else
                    Strsht = Rw
                    If Strinput <> "" Then
                        Strsht = Strsht & Strinput
                    End If
                End If
                ' The address part, or the whole text plus Strinput, is invalid when UZgjZ3hIbv
                ' returns empty text for it.
                If UZgjZ3hIbv(xlbook, Strsht) = "" Then
                    Berror = True
                End If
            End If
            If Strinput <> "" Then
                strCell = Rw
                For J = 0 To strCell.Length - 1
                    ' In Strinput mode a single digit anywhere rejects the placeholder, so
                    ' Strinput supplies the rest of the address. Example: text B with Strinput 7
                    ' gives range B7.
                    If IsNumeric(CStr(strCell.Chars(J))) Then
                        Berror = True
                        Exit For
                    End If
                Next
            End If

            If Berror Then
                ' Invalid placeholders stay in the document with a red highlight and the loop
                ' still moves past them.
                appword.Selection.Range.HighlightColorIndex = Word.WdColorIndex.wdRed
            Else
                If InStr(Rw, LookupString(57470)) > 0 Then
                    ShtName = Left(Rw, InStr(Rw, LookupString(57470)) - 1)
                    If Left(ShtName, 1) = LookupString(62228) Then
                        ShtName = Right(ShtName, Len(ShtName) - 1)
                    End If
                    If Right(ShtName, 1) = LookupString(62228) Then
                        ShtName = Left(ShtName, Len(ShtName) - 1)
                    End If
                    Rangestr = Right(Rw, Len(Rw) - InStr(Rw, LookupString(57470)))
                Else
                    ' With no sheet name, the active sheet of xlbook is read through the same
                    ' LookupString(1356) property.
                    ShtName = CStr(CallByName(xlbook.ActiveSheet, LookupString(1356), CallType.Get))
                    Rangestr = Rw
                    If Strinput <> "" Then
                        ' Placeholders numbered past ICount are blanked. Those for another IItem
                        ' are left for the call that handles that item and stepped past before
                        ' searching on.
                        If IRow > ICount Then
                            appword.Selection.Text = ""
                            appword.Selection.Collapse(Word.WdCollapseDirection.wdCollapseEnd)
                            Continue Do
                        End If
                        If IRow <> IItem Then
                            appword.Selection.MoveRight()
                            Continue Do
                        End If
                        Rangestr = Rangestr & Strinput
                    End If
                End If

                Rng = CType(xlbook.Sheets(ShtName), Excel.Worksheet).Range(Rangestr)
                Strsht = TypeName(Rng.Value)
                ' InStr tests whether the value's type name occurs within the list string
                ' LookupString(254490); a rejected or Excel error value leaves the placeholder
                ' text, coloured red.
                If InStr(LookupString(254490), Strsht) > 0 And Not ExcelToolbox.ToolboxModule.IsErrorValue(Rng.Value) Then
                    '按单元格的数字格式取值
                    Yy = CStr(Rng.NumberFormatLocal)
                    ' Each Case groups local format strings rendered with one Format pattern;
                    ' formats not listed fall back to CStr.
                    Select Case Yy
                        Case LookupString(210730), LookupString(32786), LookupString(254996), LookupString(255168), LookupString(255268)
                            vValue = Format(Rng.Value, LookupString(210730))
                        Case LookupString(254818), LookupString(254834), LookupString(254800)
                            vValue = Format(Rng.Value, LookupString(254834))
                        Case LookupString(254636)
                            vValue = Format(Rng.Value, LookupString(254636))
                        Case LookupString(254670)
                            vValue = Format(Rng.Value, LookupString(254670))
                        Case LookupString(254848), LookupString(254868), LookupString(254886)
                            vValue = Format(Rng.Value, LookupString(254886))
                        Case LookupString(255090), LookupString(255118), LookupString(255144)
                            vValue = Format(Rng.Value, LookupString(255144))
                        Case LookupString(1570), LookupString(254704), LookupString(254714)
                            vValue = Format(Rng.Value, LookupString(1570))
                        Case LookupString(74950), LookupString(254902), LookupString(254920)
                            vValue = Format(Rng.Value, LookupString(74950))
                        Case LookupString(254722), LookupString(254736), LookupString(254748)
                            vValue = Format(Rng.Value, LookupString(254748))
                        Case LookupString(255018), LookupString(255044), LookupString(255068)
                            vValue = Format(Rng.Value, LookupString(255068))
                        Case LookupString(254656)
                            vValue = Format(Rng.Value, LookupString(254656))
                        Case LookupString(254936), LookupString(254958), LookupString(254978)
                            vValue = Format(Rng.Value, LookupString(254978))
                        Case LookupString(254644)
                            vValue = Format(Rng.Value, LookupString(254644))
                        Case LookupString(254758), LookupString(254774), LookupString(254788)
                            vValue = Format(Rng.Value, LookupString(254788))
                        Case LookupString(254686)
                            vValue = Format(Rng.Value, LookupString(254686))
                        Case LookupString(255374)
                            vValue = Format(Rng.Value, LookupString(255566))
                        Case LookupString(37308), LookupString(255400)
                            vValue = Format(Rng.Value, LookupString(255584))
                        Case LookupString(255434), LookupString(255502)
                            ' Only a value whose type name equals LookupString(74638) goes through
                            ' CDate and ToChineseDate; any other type is written with CStr.
                            If Strsht <> LookupString(74638) Then
                                vValue = CStr(Rng.Value)
                            Else
                                DtValue = CDate(Rng.Value)
                                vValue = ToChineseDate(DtValue)
                            End If
                        Case Else
                            vValue = CStr(Rng.Value)
                    End Select
                    ' A value whose type name is LookupString(13904) is written raw, overriding
                    ' the Select result.
                    If Strsht = LookupString(13904) Then
                        vValue = Rng.Value
                    End If

                    ' The selection still covers the matched placeholder, so each output branch
                    ' replaces it.
                    If Bborder Then
                        WriteBoxedText(appword, CStr(vValue))
                    ElseIf Bpicture Then
                        '插入图片，图片文件默认在工作簿所在的文件夹
                        StrPath = xlbook.Path
                        StrPic = ""
                        ' The path gets LookupString(1368) appended unless it is empty (an unsaved
                        ' workbook) or already ends with one; a cell text without
                        ' LookupString(1368) is resolved against that folder.
                        If Not (StrPath = "" OrElse Right(StrPath, 1) = LookupString(1368)) Then
                            StrPath = StrPath & LookupString(1368)
                        End If
                        StrPic = Trim(CStr(vValue))
                        If Not StrPic.Contains(LookupString(1368)) Then
                            StrPic = StrPath & StrPic
                        End If
                        If FileIO.FileSystem.FileExists(StrPic) Then
                            Dim Pic As Word.InlineShape = appword.Selection.InlineShapes.AddPicture(StrPic)
                            ' A positive width is converted from centimetres to points with the
                            ' aspect ratio locked, so the height follows.
                            If Wdht > 0 Then
                                Pic.LockAspectRatio = Microsoft.Office.Core.MsoTriState.msoCTrue
                                Pic.Width = appword.CentimetersToPoints(Wdht)
                            End If
                        Else
                            ' A missing file is replaced by the LookupString(255606) text in red,
                            ' plus LookupString(1374) and the attempted path when one was built.
                            appword.Selection.Text = CStr(LookupString(255606) & IIf(StrPic <> "", LookupString(1374) & StrPic, ""))
                            appword.Selection.Font.Color = Word.WdColor.wdColorRed
                        End If
                    Else
                        appword.Selection.Text = CStr(vValue)
                    End If
                Else
                    appword.Selection.Font.Color = Word.WdColor.wdColorRed
                End If
            End If
            ' Moving right collapses the selection past the current position so the next Execute
            ' searches onward instead of matching the same text again.
            appword.Selection.MoveRight()
        Loop

        ' After the last match the cursor returns to the start of the document.
        appword.Selection.HomeKey(Word.WdUnits.wdStory)
        fd = Nothing

    End Sub

    '将文字逐字加上边框写入到word中
    Private Function WriteBoxedText(ByRef appword As Word.Application, ByVal Strtext As String) As Object
        Dim I, L As Integer
        ' An empty value writes nothing, so the selected placeholder stays in the document.
        If Strtext = "" Then
            Exit Function
        End If
        I = 1
        L = Len(Strtext)
        Do While I <= L
            If Mid(Strtext, I, 1) <> LookupString(3746) Then
                Strtext = Left(Strtext, I) & LookupString(3746) & Right(Strtext, L - I)
                L = L + 1
                I = I + 1
            End If
            I = I + 1
        Loop
        ' Trim strips leading and trailing spaces, and L is recounted so the styling loop covers
        ' exactly the written text.
        Strtext = Trim(Strtext)
        L = Len(Strtext)
        With appword
            .Selection.Text = Strtext
            .Selection.Font.Borders(1).LineStyle = Word.WdLineStyle.wdLineStyleNone
            .Selection.MoveLeft(Word.WdUnits.wdCharacter, 1)
            For I = 1 To L
                ' Each pass extends the selection over one character, gives non-separator
                ' characters a border at 200% width and separators none at 100%, then collapses
                ' past it.
                .Selection.MoveRight(Word.WdUnits.wdCharacter, 1, Word.WdMovementType.wdExtend)
                If .Selection.Text <> LookupString(3746) Then
                    .Selection.Font.Borders(1).LineStyle = .Options.DefaultBorderLineStyle
                    .Selection.Font.Scaling = 200
                Else
                    .Selection.Font.Borders(1).LineStyle = Word.WdLineStyle.wdLineStyleNone
                    .Selection.Font.Scaling = 100
                End If
                .Selection.MoveRight(Word.WdUnits.wdCharacter, 1)
            Next
            ' Borders are turned off afterwards so text typed after the value does not inherit the
            ' last character's border.
            .Selection.Font.Borders(1).LineStyle = Word.WdLineStyle.wdLineStyleNone
        End With
    End Function

    '将日期转化成中文大写日期
    Private Function ToChineseDate(ByRef DtValue As Date) As String
        Dim StrDigit As String
        Dim StrYear, StrMonth, StrDay, Ch As Object
        Dim I As Integer
        ' The glyph for digit d is Mid(StrDigit, d+1, 1); each year digit is swapped in place, so
        ' 2024 reads positions 3, 1, 3 and 5.
        StrDigit = LookupString(255624)
        StrYear = CStr(Year(DtValue))
        For I = 1 To Len(StrYear)
            Ch = Mid(CStr(StrYear), I, 1)
            Mid(StrYear, I, 1) = Mid(StrDigit, CInt(Val(Ch) + 1), 1)
        Next
        ' Months 1-9 become one glyph and 10-12 become LookupString(21942) plus the last digit's
        ' glyph, e.g. 12 uses position 3; a result ending in LookupString(62138) is cut to its
        ' first character.
        StrMonth = Right(CStr(Month(DtValue)), 1)
        If Month(DtValue) < 10 Then
            StrMonth = Mid(StrDigit, CInt(Val(StrMonth) + 1), 1)
        Else
            StrMonth = LookupString(21942) & Mid(StrDigit, CInt(Val(StrMonth) + 1), 1)
        End If
        If Right(CStr(StrMonth), 1) = LookupString(62138) Then
            StrMonth = Left(CStr(StrMonth), 1)
        End If
        StrDay = CStr(Day(DtValue))
        ' Days 1-9 give one glyph, 10 gives LookupString(21942), 11-19 prefix it to the ones
        ' glyph, 20, 30 and 31 use fixed keys, and 21-29 put it between tens and ones glyphs, e.g.
        ' 25 uses positions 3 and 6.
        Select Case Day(DtValue)
            Case 1 To 9
                StrDay = Mid(StrDigit, CInt(Val(StrDay) + 1), 1)
            Case 10
                StrDay = LookupString(21942)
            Case 11 To 19
                StrDay = LookupString(21942) & Mid(StrDigit, CInt(Val(Right(CStr(StrDay), 1)) + 1), 1)
            Case 20
                StrDay = LookupString(255648)
            Case 21 To 29
                Dim StrTen As String = Mid(StrDigit, CInt(Val(Left(CStr(StrDay), 1)) + 1), 1)
                Dim StrOne As String = Mid(StrDigit, CInt(Val(Right(CStr(StrDay), 1)) + 1), 1)
                StrDay = StrTen + LookupString(21942) + StrOne
            Case 30
                StrDay = LookupString(255656)
            Case 31
                StrDay = LookupString(255664)
        End Select
        ' Year, month and day are joined with three suffix keys.
        ToChineseDate = CStr(StrYear + LookupString(62234) + StrMonth + LookupString(62240) + StrDay + LookupString(62246))
    End Function

    ''' <summary>
    ''' Every text constant in the module comes through here as an integer key passed to
    ''' ResourceStrings.Messages.nhor3BWZG7d, so changing a key changes which text is matched or
    ''' written.
    ''' </summary>
    Friend Function LookupString(ByVal a As Integer) As String
        Return ResourceStrings.Messages.nhor3BWZG7d(a)
    End Function

End Module

End Namespace
