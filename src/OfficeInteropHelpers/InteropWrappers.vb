' Three helpers join Excel and Word automation with text built from entries in StringTable.
' BuildRangeText splits a reference expression on a set of delimiter entries and replaces each
' cell reference with that cell's value from the running Excel application. It ends the result
' with the active cell's value, and it overwrites the module-level numberFormatText on each read.
' FormatWordSelection puts a separator between the characters of a text, writes the text at Word's
' selection and styles it one character at a time. FormatDateText maps each date digit to a
' character of a table string and joins the year, month and day with table entries.
Option Explicit On
Imports EXCEL必备工具箱
Imports Excel = Microsoft.Office.Interop.Excel
Imports Word = Microsoft.Office.Interop.Word
Imports StringResources

Namespace Global.OfficeInteropHelpers
Module InteropWrappers
    ''' <summary>
    ''' After a BuildRangeText call this holds the active cell's format, trimmed, not the format of
    ''' any referenced cell.
    ''' </summary>
    Dim numberFormatText As String ''模块级变量,当前使用的单元格格式

    ''' <summary>
    ''' Runs once before the module is first used, so numberFormatText starts empty rather than
    ''' Nothing.
    ''' </summary>
    Sub New()
        numberFormatText = ""
    End Sub

    ''' <summary>
    ''' coO is True while inside a run of delimiters. Example, with d as any delimiter entry: for
    ''' "A1dB2", iStart becomes 1 at i=1. At i=3, d gives iEnd=2 and the segment "A1", and A1's
    ''' value plus d is appended. Then B resets iStart to 4. Text after the last delimiter is not
    ''' read as a segment; the active cell's formatted value ends the result instead.
    ''' </summary>
    Function BuildRangeText(ByRef idxStr As String) As String    ''处理复合格式内容
        Dim i As Integer, iStart As Integer, iEnd As Integer, coO As Boolean
        Dim idxTmp As Object, flag As String, str0 As String, str1 As String, rng As Excel.Range
        i = 1
        str0 = ""
        flag = ""
        coO = False : iStart = 0
        Do While i <= Len(idxStr)
            flag = Right(Left(idxStr, i), 1)
            If Not coO Then
                If flag = StringTable.S0spXgFNZGA(21244) Or flag = StringTable.S0spXgFNZGA(18198) Or _
                    flag = StringTable.S0spXgFNZGA(21262) Or flag = StringTable.S0spXgFNZGA(19802) Or _
                    flag = StringTable.S0spXgFNZGA(21220) Or flag = StringTable.S0spXgFNZGA(21232) Or _
                    flag = StringTable.S0spXgFNZGA(19358) Then
                    coO = True
                    iEnd = i - 1  ''引用内容从 iStart 到 iEnd
                    ' The segment runs from iStart to the character before the delimiter; if the
                    ' first character is a delimiter, both are 0 and the segment is empty.
                    str1 = Right(Left(idxStr, iEnd), iEnd - iStart + 1)
                    ' Empty or numeric segments are appended as they are; only non-numeric text is
                    ' read as an address.
                    If str1 <> "" And Not IsNumeric(str1) Then
                        Dim iposN As Integer = InStr(1, str1, StringTable.S0spXgFNZGA(19814))
                        ' If the separator entry is found, the text before it names the sheet and
                        ' the text after it is the address; otherwise Application.Range resolves
                        ' the address.
                        If iposN > 0 Then
                            ''工作表名与单元格地址分开处理
                            idxTmp = ExcelTools.ExcelHelper.ExcelApp.Sheets(Left(str1, iposN - 1)).Range(Right(str1, Len(str1) - iposN))
                            numberFormatText = CStr(idxTmp.NumberFormat)
                            ' Format with that entry is applied only when the first eight
                            ' characters of the cell's format equal the table entry; any other
                            ' format gives the raw value as text.
                            If Left(numberFormatText, 8) <> StringTable.S0spXgFNZGA(29040) Then
                                str1 = CStr(idxTmp.Value)
                            Else
                                numberFormatText = StringTable.S0spXgFNZGA(29040)
                                str1 = Format(idxTmp.Value, numberFormatText)
                            End If
                            idxTmp = Nothing
                        Else
                            rng = ExcelTools.ExcelHelper.ExcelApp.Range(str1)
                            numberFormatText = CStr(rng.NumberFormat)
                            If Left(numberFormatText, 8) <> StringTable.S0spXgFNZGA(29040) Then
                                str1 = CStr(rng.Value)
                            Else
                                numberFormatText = StringTable.S0spXgFNZGA(29040)
                                str1 = Format(rng.Value, numberFormatText)
                            End If
                            rng = Nothing
                        End If
                    End If
                    str0 = str0 & str1 & flag
                ElseIf i = 1 Then
                    iStart = 1
                End If
            Else
                ' Further delimiters in the same run are copied straight through; the first
                ' non-delimiter ends the run and marks where the next segment starts.
                If flag = StringTable.S0spXgFNZGA(21244) Or flag = StringTable.S0spXgFNZGA(18198) Or _
                    flag = StringTable.S0spXgFNZGA(21262) Or flag = StringTable.S0spXgFNZGA(19802) Or _
                    flag = StringTable.S0spXgFNZGA(21220) Or flag = StringTable.S0spXgFNZGA(21232) Or _
                    flag = StringTable.S0spXgFNZGA(19358) Then
                    str0 = str0 & flag
                Else
                    coO = False
                    iStart = i
                End If
            End If
            i = i + 1
        Loop
        ' One trailing table character is stripped from the active cell's format before that
        ' format is applied to the active cell's value.
        numberFormatText = CStr(ExcelTools.ExcelHelper.ExcelApp.ActiveCell.NumberFormat) ''为单元格格式
        If Right(Trim(numberFormatText), 1) = StringTable.S0spXgFNZGA(29060) Then
            numberFormatText = Left(Trim(numberFormatText), Len(Trim(numberFormatText)) - 1)
        End If
        BuildRangeText = str0 & Format(ExcelTools.ExcelHelper.ExcelApp.ActiveCell.Value, numberFormatText)
    End Function

    ''' <summary>
    ''' Always returns Nothing; the effect is on WordApp.Selection.
    ''' </summary>
    Function FormatWordSelection(ByRef WordApp As Word.Application, ByVal idxWord As String) As Object '将文字写入word并逐字设置缩放与边框
        Dim i As Integer, j As Integer, ch As String
        FormatWordSelection = Nothing
        If idxWord = "" Then Exit Function
        i = 1
        j = Len(idxWord)
        ' Inserts the separator after each character that is not already the separator and skips
        ' past the inserted one. For example, "AB" gets a separator after A and after B, and j
        ' goes from 2 to 4.
        Do While i <= j
            ch = Mid(idxWord, i, 1)
            If ch <> StringTable.S0spXgFNZGA(18462) Then
                idxWord = Left(idxWord, i) & StringTable.S0spXgFNZGA(18462) & Right(idxWord, j - i)
                j = j + 1
                i = i + 1
            End If
            i = i + 1
        Loop
        ' Trim can shorten the text, so j is recounted before styling.
        idxWord = Trim(idxWord)
        j = Len(idxWord)
        With WordApp
            .Selection.Text = idxWord
            .Selection.Font.Borders(1).LineStyle = Word.WdLineStyle.wdLineStyleNone  ''不要边框
            .Selection.MoveLeft(Unit:=Word.WdUnits.wdCharacter, Count:=1)
            ' Each pass extends the selection by one character, styles it, then moves right past
            ' it. Separators get no border at 100% scaling; other characters get the default
            ' border line style at 200%.
            For i = 1 To j
                .Selection.MoveRight(Unit:=Word.WdUnits.wdCharacter, Count:=1, Extend:=Word.WdMovementType.wdExtend)
                If .Selection.Text = StringTable.S0spXgFNZGA(18462) Then
                    .Selection.Font.Borders(1).LineStyle = Word.WdLineStyle.wdLineStyleNone  ''不要边框
                    .Selection.Font.Scaling = 100                       ''恢复正常比例
                Else
                    .Selection.Font.Borders(1).LineStyle = .Options.DefaultBorderLineStyle
                    .Selection.Font.Scaling = 200           ''设置文本缩放比例200%
                End If
                .Selection.MoveRight(Unit:=Word.WdUnits.wdCharacter, Count:=1)
            Next
            .Selection.Font.Borders(1).LineStyle = Word.WdLineStyle.wdLineStyleNone
        End With
    End Function

    ''' <summary>
    ''' Each year digit d becomes the (d+1)-th character of digits, so 0 maps to its first
    ''' character; for 2024 the characters taken are 3, 1, 3 and 5.
    ''' </summary>
    Function FormatDateText(ByRef theDate As Date) As String ''将日期的年、月、日逐位换成数字表中的文字
        Dim digits As String, i As Integer
        Dim yearText As Object, monthText As Object, dayText As Object, ch As Object
        digits = StringTable.S0spXgFNZGA(31982)
        yearText = CStr(Year(theDate))
        For i = 1 To Len(yearText)
            ch = Mid(yearText, i, 1)
            Mid(yearText, i, 1) = Mid(digits, Val(ch) + 1, 1)
        Next
        monthText = Right(CStr(Month(theDate)), 1)
        ' Months 1–9 map their single digit; months 10–12 get a table prefix before the mapped
        ' last digit. A trailing character equal to the 32012 entry is then dropped.
        If Month(theDate) < 10 Then
            monthText = Mid(digits, Val(monthText) + 1, 1)
        Else
            monthText = StringTable.S0spXgFNZGA(32006) & Mid(digits, Val(monthText) + 1, 1)
        End If
        If Right(monthText, 1) = StringTable.S0spXgFNZGA(32012) Then
            monthText = Left(monthText, 1)
        End If
        dayText = CStr(Day(theDate))
        ' Days 11–19 give the prefix and the mapped unit digit; days 21–29 give the mapped tens
        ' digit, the prefix and the mapped unit digit. Days 10, 20, 30 and 31 take fixed entries;
        ' for example, 25 gives the character for 2, the prefix, then the character for 5.
        Select Case Day(theDate)
            Case 1 To 9
                dayText = Mid(digits, Val(dayText) + 1, 1)
            Case 10
                dayText = StringTable.S0spXgFNZGA(32006)
            Case 11 To 19
                dayText = StringTable.S0spXgFNZGA(32006) & Mid(digits, Val(Right(dayText, 1)) + 1, 1)
            Case 20
                dayText = StringTable.S0spXgFNZGA(32018)
            Case 21 To 29
                dayText = Mid(digits, Val(Left(dayText, 1)) + 1, 1) & _
                            StringTable.S0spXgFNZGA(32006) & _
                                Mid(digits, Val(Right(dayText, 1)) + 1, 1)
            Case 30
                dayText = StringTable.S0spXgFNZGA(32026)
            Case 31
                dayText = StringTable.S0spXgFNZGA(32034)
        End Select
        ' A table entry follows each of the year, month and day parts.
        FormatDateText = CStr(yearText + StringTable.S0spXgFNZGA(32044) + monthText + StringTable.S0spXgFNZGA(32050) + dayText + StringTable.S0spXgFNZGA(32056))
    End Function
End Module
End Namespace
