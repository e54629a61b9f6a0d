' Fills Word documents with values read from Excel workbooks and turns cell values into formatted
' text. FormatCellText walks an expression one character at a time. It swaps each non-numeric
' reference before a separator for that cell's text, then appends the active cell's formatted
' value. FillDocumentFromWorkbook repeats a wildcard Find over the Word selection and parses each
' match into options and a sheet/address reference. It checks the reference against the workbook
' and writes back formatted text, a picture, or boxed text through 带框文本, marking bad matches in
' red. The remaining Friend members are thin lookups and casts over late-bound objects.
Imports EXCEL必备工具箱
Imports Microsoft.Office.Interop
Imports ExcelTools

Namespace Global.OfficeTools
    Module OfficeHelper
#Region "自动套表"

        ''' <summary>
        ''' Shared by every FormatCellText call and overwritten on each one, so it holds only the
        ''' number format most recently read; after a call it holds the active cell's format.
        ''' </summary>
        Private cellFormat As String = ""

        ''' <summary>
        ''' 按单元格格式取得表达式中所引用单元格的文本
        ''' </summary>
        ''' <param name="expression"></param>
        ''' <returns></returns>
        Public Function _
            FormatCellText(
                         ByRef expression As String) As String
            Dim tokenEnd, sepPos As Integer
            Dim afterSeparator As Boolean
            Dim token As String
            Dim target As Object
            Dim tokenStart As Integer
            Dim i As Integer
            Dim output, ch As String
            Dim rng As Excel.Range
            ' tokenStart marks where the current reference token begins, and afterSeparator stays
            ' True across a run of consecutive separator characters.
            output = ""
            ch = ""
            afterSeparator = False
            tokenStart = 0
            For i = 1 To Len(expression)
                ' Taking the last character of the first i characters yields the i-th character of
                ' the expression.
                ch = Right(Left(expression, i), 1)
                If afterSeparator Then
                    ' Extra separators in a run are copied to the output unchanged; the first
                    ' other character ends the run and starts a new token at i.
                    If ch = GetResourceString(71302) Or ch = GetResourceString(17132) Or
                       ch = GetResourceString(37896) Or ch = GetResourceString(5236) Or
                       ch = GetResourceString(21716) Or ch = GetResourceString(4082) Or
                       ch = GetResourceString(5196) Then
                        output = output & ch
                    Else
                        afterSeparator = False
                        tokenStart = i
                    End If
                ElseIf ch = GetResourceString(71302) Or ch = GetResourceString(17132) Or
                       ch = GetResourceString(37896) Or ch = GetResourceString(5236) Or
                       ch = GetResourceString(21716) Or ch = GetResourceString(4082) Or
                       ch = GetResourceString(5196) Then
                    ' The token is characters tokenStart..i-1. With tokenStart = 1 and a separator
                    ' at i = 4, tokenEnd is 3 and the token is the first three characters. A
                    ' separator at i = 1 leaves tokenStart at 0 and tokenEnd at 0, so the token is
                    ' empty.
                    afterSeparator = True
                    tokenEnd = i - 1
                    token = Right(Left(expression, tokenEnd), tokenEnd - tokenStart + 1)
                    ' Empty or numeric tokens are not looked up and are written back as they are,
                    ' followed by the separator.
                    If token <> "" And Not IsNumeric(token) Then
                        ' A resource-83178 character splits the token into a sheet name and a cell
                        ' part; the cell is fetched from that sheet through a late-bound property
                        ' get named by a resource string.
                        sepPos = InStr(1, token, GetResourceString(83178), CompareMethod.Binary)
                        If sepPos > 0 Then
                            target = CallByName(ExcelHelper.ExcelApp.Sheets(Left(token, sepPos - 1)), GetResourceString(3388), CallType.Get, Right(token, Len(token) - sepPos))
                            cellFormat = CStr(CallByName(target, GetResourceString(391002), CallType.Get))
                            ' Only when the first 8 characters of the cell's format equal the
                            ' resource-11434 string is the value formatted, using that string as
                            ' the pattern; otherwise the raw value is converted with CStr.
                            If Left(cellFormat, 8) = GetResourceString(11434) Then
                                cellFormat = GetResourceString(11434)
                                token = Format(CallByName(target, GetResourceString(10206), CallType.Get), cellFormat)
                            Else
                                token = CStr(CallByName(target, GetResourceString(10206), CallType.Get))
                            End If
                            target = Nothing
                        Else
                            ' An unqualified token is handed to Application.Range, so it is
                            ' resolved against the active context.
                            rng = ExcelHelper.ExcelApp.Range(token)
                            cellFormat = CStr(rng.NumberFormat)
                            If Left(cellFormat, 8) <> GetResourceString(11434) Then
                                token = CStr(rng.Value)
                            Else
                                cellFormat = GetResourceString(11434)
                                token = Format(rng.Value, cellFormat)
                            End If
                            rng = Nothing
                        End If
                    End If
                    ' Each token, looked up or not, is written with its separator. Text after the
                    ' last separator is never copied; the result ends with the active cell's value
                    ' instead.
                    output = output & token & ch
                ElseIf i = 1 Then
                    ' A non-separator first character starts the first token at position 1 instead
                    ' of 0.
                    tokenStart = 1
                End If
            Next
            cellFormat = CStr(ExcelHelper.ExcelApp.ActiveCell.NumberFormat)
            ' One trailing resource-5242 character is cut from the active cell's trimmed format
            ' before that format is used.
            If Right(Trim(cellFormat), 1) = GetResourceString(5242) Then
                cellFormat = Left(Trim(cellFormat), Len(Trim(cellFormat)) - 1)
            End If
            FormatCellText = output & Format(ExcelHelper.ExcelApp.ActiveCell.Value, cellFormat)
        End Function

        Private Function _
            ToChineseDate(
                         ByRef dateValue As Date) As String
            ' digits is a lookup string in which digit d is replaced by the character at position
            ' d + 1, so 0 maps to position 1 and 9 to position 10.
            Dim digits As String
            Dim yearText, monthText, dayText, digit As Object
            Dim converted As String
            Dim dayNumber As Integer
            Dim tens, units As String
            Dim k As Integer
            digits = GetResourceString(393794)
            yearText = CStr(Year(dateValue))
            ' Each year digit is replaced in place by its counterpart from digits, one position at
            ' a time, so the year keeps its length.
            For k = 1 To Len(yearText)
                digit = Mid(CStr(yearText), k, 1)
                converted = CStr(yearText)
                Mid(converted, k, 1) = Mid(digits, CInt(CDbl(digit) + 1), 1)
                yearText = converted
            Next
            ' Only the month's last digit is looked up. Months 10 to 12 get the resource-29440
            ' text in front of it, so 12 becomes that prefix plus the character at position 3.
            monthText = Right(CStr(Month(dateValue)), 1)
            If Month(dateValue) >= 10 Then
                monthText = GetResourceString(29440) & Mid(digits, CInt(CDbl(monthText) + 1), 1)
            Else
                monthText = Mid(digits, CInt(CDbl(monthText) + 1), 1)
            End If
            ' When the built month text ends with the resource-29508 character, only its first
            ' character is kept.
            If Right(CStr(monthText), 1) = GetResourceString(29508) Then
                monthText = Left(CStr(monthText), 1)
            End If
            dayText = CStr(DateAndTime.Day(dateValue))
            dayNumber = DateAndTime.Day(dateValue)
            ' Days 10, 20, 30 and 31 use fixed resource strings. For 21 to 29 the text is built
            ' from tens, middle text and units: day 25 takes positions 3 and 6 of digits around
            ' the resource-29440 text.
            Select Case dayNumber
                Case 1 To 9
                    dayText = Mid(digits, CInt(CDbl(dayText) + 1), 1)
                Case 10
                    dayText = GetResourceString(29440)
                Case 11 To 19
                    dayText = GetResourceString(29440) & Mid(digits, CInt(Val(Right(CStr(dayText), 1)) + 1), 1)
                Case 20
                    dayText = GetResourceString(393818)
                Case 21 To 29
                    tens = Mid(digits, CInt(Val(Left(CStr(dayText), 1)) + 1), 1)
                    units = Mid(digits, CInt(Val(Right(CStr(dayText), 1)) + 1), 1)
                    dayText = tens & GetResourceString(29440) & units
                Case 30
                    dayText = GetResourceString(393826)
                Case 31
                    dayText = GetResourceString(393834)
            End Select
            ' Year, month and day are joined with three resource-string separators after each
            ' part.
            ToChineseDate = CStr(yearText & GetResourceString(10194) & monthText & GetResourceString(10200) & dayText & GetResourceString(15928))
        End Function
#End Region

        ''' <summary>
        ''' 用工作簿中的单元格内容填写文档中的标记
        ''' </summary>
        ''' <param name="wordApp"></param>
        ''' <param name="doc"></param>
        ''' <param name="book"></param>
        ''' <param name="rowText"></param>
        ''' <param name="recordIndex"></param>
        ''' <param name="recordCount"></param>
        Public Sub _
            FillDocumentFromWorkbook(
                         ByRef wordApp As Word.Application,
                         ByRef doc As Word.Document,
                         ByRef book As Excel.Workbook,
                         Optional rowText As String = "",
                         Optional recordIndex As Integer = 1,
                         Optional recordCount As Integer = 1)

            Dim sheetIndex As Integer
            Dim fieldText, part As String
            Dim cellValue As Object
            Dim localFormat As String
            Dim rng As Excel.Range
            Dim hasError, sheetFound As Boolean
            Dim address As String
            Dim boxed, isPicture, pictureAdded As Boolean
            Dim pictureWidth As Single
            Dim fieldIndex As Integer
            Dim fnd As Word.Find
            Dim sheetCount As Integer
            Dim checkText As String
            Dim charIndex As Integer
            Dim dateValue As Date
            Dim folder, picturePath As String
            Dim picture As Word.InlineShape
            Dim sheetText As String

            ' These per-field flags are also reset at the top of each loop pass, so nothing
            ' carries over from one match to the next.
            boxed = False
            isPicture = False
            pictureAdded = False
            pictureWidth = 0
            fieldIndex = 1
            ' The Find object belongs to the Selection, so each successful Execute selects the
            ' match. The loop relies on the selection being moved past or replacing each field
            ' before the next search.
            fnd = wordApp.Selection.Find
            fnd.ClearFormatting()
            fnd.Text = GetResourceString(392632)
            fnd.MatchWildcards = True
            Do While fnd.Execute()
                pictureAdded = False
                pictureWidth = 0
                hasError = False
                boxed = False
                isPicture = False
                fieldText = wordApp.Selection.Text
                ' Drops the first and last characters of the match, so a 6-character match leaves
                ' its middle 4.
                fieldText = Mid(fieldText, 2, Len(fieldText) - 2)
                ' A 4-character prefix requests boxed output. A 2-character prefix requests a
                ' picture and may be followed by another 2-character prefix that is simply
                ' removed.
                If Left(fieldText, 4) = GetResourceString(392646) Then
                    boxed = True
                    fieldText = Right(fieldText, Len(fieldText) - 4)
                End If
                If Left(fieldText, 2) = GetResourceString(128304) Then
                    isPicture = True
                    fieldText = Right(fieldText, Len(fieldText) - 2)
                    If Left(fieldText, 2) = GetResourceString(392658) Then
                        fieldText = Right(fieldText, Len(fieldText) - 2)
                    End If
                    If InStr(fieldText, GetResourceString(392666)) > 0 Then
                        ' pictureWidth is reset at the start of each field.
                        pictureWidth = CSng(Val(Left(fieldText, InStr(fieldText, GetResourceString(392666)) - 1)))
                        ' Removes the characters up to two past the marker's first character, so a
                        ' marker found at position 3 drops the first 5 characters.
                        fieldText = Right(fieldText, Len(fieldText) - InStr(fieldText, GetResourceString(392666)) - 2)
                    End If
                End If
                fieldIndex = 1
                If InStr(fieldText, GetResourceString(6914)) > 0 Then
                    ' The number after the resource-6914 character selects the record the field
                    ' belongs to; Val gives 0 for a missing number, and zero or negative values
                    ' are forced to 1.
                    fieldIndex = CInt(Val(Right(fieldText, Len(fieldText) - InStr(fieldText, GetResourceString(6914)))))
                    fieldText = Left(fieldText, InStr(fieldText, GetResourceString(6914)) - 1)
                End If
                If fieldIndex <= 0 Then
                    fieldIndex = 1
                End If
                If InStr(fieldText, GetResourceString(392676)) > 0 Then
                    ' Each Mid assignment replaces only the first occurrence, mapping alternate
                    ' characters onto the resource 19512, 83178 and 12522 characters that the
                    ' checks below look for.
                    Mid(fieldText, InStr(fieldText, GetResourceString(392676)), 1) = GetResourceString(19512)
                End If
                If InStr(fieldText, GetResourceString(392682)) > 0 Then
                    Mid(fieldText, InStr(fieldText, GetResourceString(392682)), 1) = GetResourceString(19512)
                End If
                If InStr(fieldText, GetResourceString(392688)) > 0 Then
                    Mid(fieldText, InStr(fieldText, GetResourceString(392688)), 1) = GetResourceString(83178)
                End If
                If InStr(fieldText, GetResourceString(23786)) > 0 Then
                    Mid(fieldText, InStr(fieldText, GetResourceString(23786)), 1) = GetResourceString(12522)
                End If
                ' A field containing the resource-23774 text is rejected.
                If InStr(fieldText, GetResourceString(23774)) > 0 Or InStr(fieldText, GetResourceString(23780)) < 0 Then
                    hasError = True
                End If
                ' A sheet-qualified reference is rejected when rowText is given. Otherwise one
                ' leading and one trailing resource-19512 character is removed from the sheet
                ' part, which must match a worksheet name read through a late-bound property.
                If InStr(fieldText, GetResourceString(83178)) > 0 And Not hasError Then
                    If rowText <> "" Then
                        hasError = True
                    Else
                        part = Left(fieldText, InStr(fieldText, GetResourceString(83178)) - 1)
                        If Left(part, 1) = GetResourceString(19512) Then
                            part = Right(part, Len(part) - 1)
                        End If
                        If Right(part, 1) = GetResourceString(19512) Then
                            part = Left(part, Len(part) - 1)
                        End If
                        sheetFound = False
                        sheetCount = book.Worksheets.Count
                        For sheetIndex = 1 To sheetCount
                            If CallByName(book.Worksheets(sheetIndex), GetResourceString(11956), CallType.Get) = part Then
                                sheetFound = True
                                Exit For
                            End If
                        Next
                        If Not sheetFound Then
                            hasError = True
                        End If
                    End If
                End If
                ' Any resource-12522 character, including one produced by the substitution above,
                ' rejects the field.
                If InStr(fieldText, GetResourceString(12522)) > 0 And Not hasError Then
                    hasError = True
                End If
                If Not hasError Then
                    If InStr(fieldText, GetResourceString(83178)) > 0 Then
                        part = Right(fieldText, Len(fieldText) - InStr(fieldText, GetResourceString(83178)))
                    Else
                        part = fieldText
                        If rowText <> "" Then
                            part = part & rowText
                        End If
                    End If
                    ' Only the address part is passed to ResolveReference, with rowText appended
                    ' in row mode; an empty result rejects the field.
                    If ResolveReference(book, part) = "" Then
                        hasError = True
                    End If
                End If
                ' In row mode the field must contain no digit, because the row number comes from
                ' rowText.
                If rowText <> "" Then
                    checkText = fieldText
                    For charIndex = 0 To checkText.Length - 1
                        If IsNumeric(CStr(checkText.Chars(charIndex))) Then
                            hasError = True
                            Exit For
                        End If
                    Next
                End If
                If hasError Then
                    ' A rejected field keeps its text and is highlighted red, then the selection
                    ' moves past it below.
                    wordApp.Selection.Range.HighlightColorIndex = Word.WdColorIndex.wdRed
                Else
                    If InStr(fieldText, GetResourceString(83178)) > 0 Then
                        sheetText = Left(fieldText, InStr(fieldText, GetResourceString(83178)) - 1)
                        If Left(sheetText, 1) = GetResourceString(19512) Then
                            sheetText = Right(sheetText, Len(sheetText) - 1)
                        End If
                        If Right(sheetText, 1) = GetResourceString(19512) Then
                            sheetText = Left(sheetText, Len(sheetText) - 1)
                        End If
                        address = Right(fieldText, Len(fieldText) - InStr(fieldText, GetResourceString(83178)))
                    Else
                        ' An unqualified field reads from the workbook's active sheet.
                        sheetText = CStr(CallByName(book.ActiveSheet, GetResourceString(11956), CallType.Get))
                        address = fieldText
                        If rowText <> "" Then
                            ' Record selection: with recordCount 3 and recordIndex 2, a field with
                            ' index 2 is filled, indexes 1 and 3 are stepped over for other calls,
                            ' and index 5 is erased. Continue Do skips the MoveRight at the end of
                            ' the loop, so the stepped-over case moves here.
                            If fieldIndex > recordCount Then
                                wordApp.Selection.Text = ""
                                Continue Do
                            ElseIf fieldIndex <> recordIndex Then
                                wordApp.Selection.MoveRight()
                                Continue Do
                            End If
                            address = address & rowText
                        End If
                    End If
                    rng = CType(book.Sheets(sheetText), Excel.Worksheet).Range(address)
                    part = TypeName(rng.Value)
                    ' The value's TypeName must appear inside the resource-392694 list and must
                    ' not be an error value. Otherwise only the font turns red and the field text
                    ' stays.
                    If InStr(GetResourceString(392694), part) > 0 And Not ExcelToolbox.ToolboxModule.IsErrorValue(rng.Value) Then
                        localFormat = CStr(rng.NumberFormatLocal)
                        ' NumberFormatLocal is matched against known format strings, and each
                        ' group maps to one Format pattern; an unmatched format falls back to
                        ' CStr.
                        Select Case localFormat
                            Case GetResourceString(16280)
                                cellValue = Format(rng.Value, GetResourceString(16280))
                            Case GetResourceString(392852)
                                cellValue = Format(rng.Value, GetResourceString(392852))
                            Case GetResourceString(392840)
                                cellValue = Format(rng.Value, GetResourceString(392840))
                            Case GetResourceString(392970), GetResourceString(393004), GetResourceString(392988)
                                cellValue = Format(rng.Value, GetResourceString(393004))
                            Case GetResourceString(392904), GetResourceString(392918), GetResourceString(392930)
                                cellValue = Format(rng.Value, GetResourceString(392930))
                            Case GetResourceString(393188), GetResourceString(393214), GetResourceString(393238)
                                cellValue = Format(rng.Value, GetResourceString(393238))
                            Case GetResourceString(392940), GetResourceString(16254), GetResourceString(392956)
                                cellValue = Format(rng.Value, GetResourceString(16254))
                            Case GetResourceString(16288)
                                cellValue = Format(rng.Value, GetResourceString(16288))
                            Case GetResourceString(393338), GetResourceString(393438)
                                cellValue = Format(rng.Value, GetResourceString(11434))
                            Case GetResourceString(393072), GetResourceString(16266), GetResourceString(393090)
                                cellValue = Format(rng.Value, GetResourceString(16266))
                            Case GetResourceString(393544)
                                cellValue = Format(rng.Value, GetResourceString(393736))
                            Case GetResourceString(11050), GetResourceString(392886), GetResourceString(392896)
                                cellValue = Format(rng.Value, GetResourceString(11050))
                            Case GetResourceString(393604), GetResourceString(393672)
                                ' For these formats, a value whose TypeName equals the
                                ' resource-171102 text goes through ToChineseDate; any other type
                                ' is converted with CStr.
                                If part = GetResourceString(171102) Then
                                    dateValue = CDate(rng.Value)
                                    cellValue = ToChineseDate(dateValue)
                                Else
                                    cellValue = CStr(rng.Value)
                                End If
                            Case GetResourceString(393128), GetResourceString(393106), GetResourceString(393148)
                                cellValue = Format(rng.Value, GetResourceString(393148))
                            Case GetResourceString(393260), GetResourceString(393288), GetResourceString(393314)
                                cellValue = Format(rng.Value, GetResourceString(393314))
                            Case GetResourceString(393038), GetResourceString(393018), GetResourceString(393056)
                                cellValue = Format(rng.Value, GetResourceString(393056))
                            Case GetResourceString(393570)
                                cellValue = Format(rng.Value, GetResourceString(393754))
                            Case GetResourceString(88718)
                                cellValue = Format(rng.Value, GetResourceString(393754))
                            Case GetResourceString(11434), GetResourceString(7756), GetResourceString(393166)
                                cellValue = Format(rng.Value, GetResourceString(11434))
                            Case GetResourceString(392868)
                                cellValue = Format(rng.Value, GetResourceString(392868))
                            Case Else
                                cellValue = CStr(rng.Value)
                        End Select
                        ' A value whose TypeName equals the resource-11418 text is written raw,
                        ' overriding the formatting chosen above.
                        If part = GetResourceString(11418) Then
                            cellValue = rng.Value
                        End If
                        If boxed Then
                            带框文本(wordApp, CStr(cellValue))
                        ElseIf isPicture Then
                            ' A picture path without a resource-17706 character is taken as
                            ' relative to the workbook's folder, with that character appended to
                            ' the folder when missing. An unsaved workbook has an empty Path,
                            ' which leaves the name unchanged.
                            folder = book.Path
                            picturePath = ""
                            If folder <> "" Then
                                If Right(folder, 1) <> GetResourceString(17706) Then
                                    folder = folder & GetResourceString(17706)
                                End If
                            End If
                            picturePath = Trim(CStr(cellValue))
                            If Not picturePath.Contains(GetResourceString(17706)) Then
                                picturePath = folder & picturePath
                            End If
                            If IO.File.Exists(picturePath) Then
                                ' pictureAdded suppresses the MoveRight at the end of the loop for
                                ' this field. A positive width is converted from centimetres to
                                ' points with the aspect ratio locked, so the height scales with
                                ' it.
                                picture = wordApp.Selection.InlineShapes.AddPicture(picturePath)
                                pictureAdded = True
                                If pictureWidth > 0 Then
                                    picture.LockAspectRatio = Microsoft.Office.Core.MsoTriState.msoCTrue
                                    picture.Width = wordApp.CentimetersToPoints(pictureWidth)
                                End If
                            Else
                                ' When the file does not exist, a resource message, plus the path
                                ' when one was built, replaces the field in red.
                                wordApp.Selection.Text = CStr(GetResourceString(393776) & IIf(picturePath <> "", GetResourceString(12522) & picturePath, ""))
                                wordApp.Selection.Font.Color = Word.WdColor.wdColorRed
                            End If
                        Else
                            wordApp.Selection.Text = CStr(cellValue)
                        End If
                    Else
                        wordApp.Selection.Font.Color = Word.WdColor.wdColorRed
                    End If
                End If
                If Not pictureAdded Then
                    wordApp.Selection.MoveRight()
                End If
            Loop
            ' Returns the selection to the start of the document after the last match.
            wordApp.Selection.HomeKey(Word.WdUnits.wdStory)
            fnd = Nothing
        End Sub

        Private Function _
            带框文本(
                      ByRef WD1 As Word.Application,
                      ByVal StrTemp As String)
            ' Puts a resource-10226 character after every character that is not already one,
            ' writes the result over the selection, and gives each other character a border at
            ' 200% scaling.
            Dim i, n As Integer
            Dim x As Word.Application
            If StrTemp <> "" Then
                i = 1
                n = Len(StrTemp)
                ' n grows with each insertion, and i advances twice so the inserted character is
                ' not examined again.
                Do While Not i > n
                    If Mid(StrTemp, i, 1) <> GetResourceString(10226) Then
                        StrTemp = Left(StrTemp, i) & GetResourceString(10226) & Right(StrTemp, n - i)
                        n = n + 1
                        i = i + 1
                    End If
                    i = i + 1
                Loop
                ' Trim removes leading and trailing spaces only, and n is recounted so the
                ' formatting loop covers exactly the written text.
                StrTemp = Trim(StrTemp)
                n = Len(StrTemp)
                x = WD1
                x.Selection.Text = StrTemp
                x.Selection.Font.Borders(1).LineStyle = Word.WdLineStyle.wdLineStyleNone
                ' Collapses the selection to the start of the text just written, so the loop can
                ' extend one character at a time.
                x.Selection.MoveLeft(Word.WdUnits.wdCharacter, 1)
                For i = 1 To n
                    x.Selection.MoveRight(Word.WdUnits.wdCharacter, 1, Word.WdMovementType.wdExtend)
                    ' Each step selects one character, sets its border and scaling, then collapses
                    ' to the right before the next character.
                    If x.Selection.Text <> GetResourceString(10226) Then
                        x.Selection.Font.Borders(1).LineStyle = x.Options.DefaultBorderLineStyle
                        x.Selection.Font.Scaling = 200
                    Else
                        x.Selection.Font.Borders(1).LineStyle = Word.WdLineStyle.wdLineStyleNone
                        x.Selection.Font.Scaling = 100
                    End If
                    x.Selection.MoveRight(Word.WdUnits.wdCharacter, 1)
                Next
                ' Clears the border at the final insertion point so text typed afterwards does not
                ' inherit it.
                x.Selection.Font.Borders(1).LineStyle = Word.WdLineStyle.wdLineStyleNone
                x = Nothing
            End If
        End Function

        ''' <summary>
        ''' Every literal string in this module comes from this integer-keyed lookup, so the keys
        ''' must stay in step with ResourceStrings.StringTable.
        ''' </summary>
        Friend Function GetResourceString(ByVal a As Integer) As Object
            Return ResourceStrings.StringTable.MNqA3mNKj59(a)
        End Function

        Friend Function GetTabControl(ByVal a As Object) As Object
            ' Late-bound member access: an argument without a TabControl1 member fails at run
            ' time.
            Return a.TabControl1
        End Function

        Friend Sub ActivateWordApp(ByVal a As Object)
            ' These wrappers cast a late-bound argument to the named interop type and forward one
            ' call; an argument of another type makes the cast throw.
            CType(a, Word._Application).Activate()
        End Sub

        Friend Function GetSectionCount(ByVal a As Object) As Integer
            Return CType(a, Word.Sections).Count
        End Function

        Friend Sub SaveWordDocument(ByVal a As Object)
            CType(a, Word._Document).Save()
        End Sub

        Friend Sub ClearFindFormatting(ByVal a As Object)
            CType(a, Word.Find).ClearFormatting()
        End Sub

        Friend Function GetSheetCount(ByVal a As Object) As Integer
            Return CType(a, Excel.Sheets).Count
        End Function
    End Module
End Namespace
