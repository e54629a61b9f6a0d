' Converts a text amount into a Double inside one function, ToolboxForm29.EvaluateFormula. It
' first replaces marker characters using string resources. It then trims the text to the span
' between the first and last accepted characters, checks and removes group separators, and pads
' trailing unit markers. Next it splits the text into an integer part and a two-level fractional
' part. The integer part is converted with IsNumeric/CDbl or SumNumbersInText, and fractional
' digits go through ResolveCommandText one character at a time and are scaled by 0.1 and 0.01.
' Each early rejection returns 0, and an exception is reported through
' ExcelTools.ExcelHelper.MsgErr.
Partial Public Class ToolboxForm29
    Inherits Form

    ''' <summary>
    ''' Reads a through CStr and never assigns it back. Every early Return happens before value is
    ''' first set, so each rejection returns 0.
    ''' </summary>
    Private Function EvaluateFormula(ByRef a As Object) As Double
        Dim value As Double = 0
        Dim text As String = CStr(a)
        Dim ch As String = ResourceLoader.StringResources.GetString(19512)
        Dim charSet1, charSet2, validChars, digits As String
        Dim startPos, endPos As Integer
        Dim hasSeparator, allValid, integerValid, isNegative As Boolean
        Dim beforeUnit, afterUnit, integerPart, fractionPart As String
        Dim firstDecimal, secondDecimal, firstDigits, secondDigits As String

        Try
            If text = "" Then
                Return value
            End If

            ' Resource 29230 is rewritten to resource 11454, which later splits the integer part
            ' from the fractional part. Resource 29236 is rewritten to resource 29170, which later
            ' marks the split before unit padding.
            text = text.Replace(DirectCast(GetStringResource(29230), String), ResourceLoader.StringResources.GetString(11454))
            If text.Contains(ResourceLoader.StringResources.GetString(29236)) Then
                text = text.Replace(ResourceLoader.StringResources.GetString(29236), ResourceLoader.StringResources.GetString(29170))
            End If

            charSet1 = ResourceLoader.StringResources.GetString(29242)
            charSet2 = DirectCast(GetStringResource(29276), String)
            ' validChars is the accepted set used for trimming and for both validation passes.
            validChars = ResourceLoader.StringResources.GetString(29310) & charSet1 & charSet2 & ResourceLoader.StringResources.GetString(29338)

            '截取第一个和最后一个有效字符之间的文本
            startPos = 0
            endPos = 0
            ' Finds the first accepted character scanning forward, and the loop below finds the
            ' last one scanning backward. Both positions stay 0 only when no character of text is
            ' in validChars.
            For i As Integer = 1 To Len(text)
                ch = Mid(text, i, 1)
                If validChars.Contains(ch) Then
                    startPos = i
                    Exit For
                End If
            Next
            For j As Integer = Len(text) To 1 Step -1
                ch = Mid(text, j, 1)
                If validChars.Contains(ch) Then
                    endPos = j
                    Exit For
                End If
            Next
            If startPos = 0 OrElse endPos = 0 Then
                Return value
            End If

            ' Keeps only the inclusive span between the two positions. For example, a 10-character
            ' text whose first accepted character is at 3 and last at 7 becomes Mid(text, 3, 5).
            text = Mid(text, startPos, endPos - startPos + 1)
            If text = "" Then
                Return value
            End If

            '千分位分隔符只能出现在两个数字之间
            text = text.Replace(ResourceLoader.StringResources.GetString(10872), DirectCast(GetStringResource(12516), String))
            ' The text returns 0 when any separator does not have a character from
            ' resource 29352 on both sides. The pos bounds keep a separator at either end from
            ' passing and keep Mid inside the string.
            If text.Contains(ResourceLoader.StringResources.GetString(12516)) Then
                ' The loop sets this to True on each well-placed separator and to False with an
                ' exit on the first badly placed one. It therefore ends True only when every
                ' separator passes.
                hasSeparator = False
                For pos As Integer = 1 To Len(text)
                    If Mid(text, pos, 1) = DirectCast(GetStringResource(12516), String) Then
                        If pos > 1 AndAlso pos < Len(text) AndAlso ResourceLoader.StringResources.GetString(29352).Contains(Mid(text, pos - 1, 1)) AndAlso DirectCast(GetStringResource(29352), String).Contains(Mid(text, pos + 1, 1)) Then
                            hasSeparator = True
                        Else
                            hasSeparator = False
                            Exit For
                        End If
                    End If
                Next
                If Not hasSeparator Then
                    Return value
                End If
            End If
            ' Separators are removed before the full validation, so the remaining text must
            ' consist only of validChars characters.
            text = text.Replace(DirectCast(GetStringResource(12516), String), "")

            allValid = True
            For k As Integer = 1 To Len(text)
                If Not validChars.Contains(Mid(text, k, 1)) Then
                    allValid = False
                    Exit For
                End If
            Next
            If Not allValid Then
                Return value
            End If

            '单位后面只跟一个数字时，补上下一级单位
            digits = ResourceLoader.StringResources.GetString(29376)
            ' The checks run in order on the growing text. Each append changes the last two
            ' characters, so a later check tests the new tail rather than the original one. The
            ' Len >= 3 guard keeps Mid(text, Len(text) - 1, 1) inside the string.
            If Len(text) >= 3 Then
                If Mid(text, Len(text) - 1, 1) = ResourceLoader.StringResources.GetString(29434) AndAlso digits.Contains(Strings.Right(text, 1)) Then
                    text = text & DirectCast(GetStringResource(29440), String)
                End If
                If Mid(text, Len(text) - 1, 1) = DirectCast(GetStringResource(29446), String) AndAlso digits.Contains(Strings.Right(text, 1)) Then
                    text = text & DirectCast(GetStringResource(29440), String)
                End If
                If Mid(text, Len(text) - 1, 1) = ResourceLoader.StringResources.GetString(29452) AndAlso digits.Contains(Strings.Right(text, 1)) Then
                    text = text & DirectCast(GetStringResource(29434), String)
                End If
                If Mid(text, Len(text) - 1, 1) = ResourceLoader.StringResources.GetString(29458) AndAlso digits.Contains(Strings.Right(text, 1)) Then
                    text = text & ResourceLoader.StringResources.GetString(29434)
                End If
                If Mid(text, Len(text) - 1, 1) = DirectCast(GetStringResource(29464), String) AndAlso digits.Contains(Strings.Right(text, 1)) Then
                    text = text & ResourceLoader.StringResources.GetString(29452)
                End If
                If Mid(text, Len(text) - 1, 1) = ResourceLoader.StringResources.GetString(29470) AndAlso digits.Contains(Strings.Right(text, 1)) Then
                    text = text & DirectCast(GetStringResource(29452), String)
                End If
                If Mid(text, Len(text) - 1, 1) = ResourceLoader.StringResources.GetString(29476) AndAlso digits.Contains(Strings.Right(text, 1)) Then
                    text = text & ResourceLoader.StringResources.GetString(29482)
                End If
            End If

            If text.Contains(ResourceLoader.StringResources.GetString(29170)) Then
                ' Splits at the first occurrence of resource 29170 only. Everything after it,
                ' including later occurrences, stays in afterUnit unchanged.
                beforeUnit = Strings.Left(text, InStr(text, DirectCast(GetStringResource(29170), String)) - 1)
                afterUnit = Strings.Right(text, Len(text) - InStr(text, DirectCast(GetStringResource(29170), String)))
                ' Applies the same ordered tail padding to the part before the marker, then
                ' rejoins the pieces with the marker.
                If Len(beforeUnit) >= 3 Then
                    If Mid(beforeUnit, Len(beforeUnit) - 1, 1) = ResourceLoader.StringResources.GetString(29434) AndAlso digits.Contains(Strings.Right(beforeUnit, 1)) Then
                        beforeUnit = beforeUnit & ResourceLoader.StringResources.GetString(29440)
                    End If
                    If Mid(beforeUnit, Len(beforeUnit) - 1, 1) = ResourceLoader.StringResources.GetString(29446) AndAlso digits.Contains(Strings.Right(beforeUnit, 1)) Then
                        beforeUnit = beforeUnit & ResourceLoader.StringResources.GetString(29440)
                    End If
                    If Mid(beforeUnit, Len(beforeUnit) - 1, 1) = ResourceLoader.StringResources.GetString(29452) AndAlso digits.Contains(Strings.Right(beforeUnit, 1)) Then
                        beforeUnit = beforeUnit & DirectCast(GetStringResource(29434), String)
                    End If
                    If Mid(beforeUnit, Len(beforeUnit) - 1, 1) = ResourceLoader.StringResources.GetString(29458) AndAlso digits.Contains(Strings.Right(beforeUnit, 1)) Then
                        beforeUnit = beforeUnit & ResourceLoader.StringResources.GetString(29434)
                    End If
                    If Mid(beforeUnit, Len(beforeUnit) - 1, 1) = DirectCast(GetStringResource(29464), String) AndAlso digits.Contains(Strings.Right(beforeUnit, 1)) Then
                        beforeUnit = beforeUnit & DirectCast(GetStringResource(29452), String)
                    End If
                    If Mid(beforeUnit, Len(beforeUnit) - 1, 1) = ResourceLoader.StringResources.GetString(29470) AndAlso digits.Contains(Strings.Right(beforeUnit, 1)) Then
                        beforeUnit = beforeUnit & DirectCast(GetStringResource(29452), String)
                    End If
                    If Mid(beforeUnit, Len(beforeUnit) - 1, 1) = DirectCast(GetStringResource(29476), String) AndAlso digits.Contains(Strings.Right(beforeUnit, 1)) Then
                        beforeUnit = beforeUnit & ResourceLoader.StringResources.GetString(29482)
                    End If
                End If
                text = beforeUnit & ResourceLoader.StringResources.GetString(29170) & afterUnit
            End If

            '拆分整数部分和小数部分
            integerPart = ""
            fractionPart = ""
            ' Splits at the first resource 11454 character. With none present, the whole text is
            ' the integer part.
            If InStr(text, ResourceLoader.StringResources.GetString(11454)) > 0 Then
                integerPart = Mid(text, 1, InStr(text, DirectCast(GetStringResource(11454), String)) - 1)
                fractionPart = Strings.Right(text, Len(text) - InStr(text, ResourceLoader.StringResources.GetString(11454)))
            Else
                integerPart = text
            End If
            If Not text.Contains(DirectCast(GetStringResource(11454), String)) Then
                ' Without resource 11454, text that contains resource 29490 or 29496 is treated
                ' entirely as fractional, leaving the integer part empty.
                If text.Contains(ResourceLoader.StringResources.GetString(29490)) Or text.Contains(ResourceLoader.StringResources.GetString(29496)) Then
                    integerPart = ""
                    fractionPart = text
                End If
            End If

            integerValid = True
            For idx As Integer = 1 To Len(integerPart)
                ch = Mid(integerPart, idx, 1)
                If Not validChars.Contains(ch) Then
                    integerValid = False
                    Exit For
                End If
            Next
            If Not integerValid Then
                Return value
            End If

            isNegative = False
            ' A leading resource 5236 or 29502 character is removed and remembered. The sign is
            ' applied only at the end, so it covers the fractional amount too. An empty integer
            ' part yields "" from Mid and is never negative.
            If Mid(integerPart, 1, 1) = DirectCast(GetStringResource(5236), String) OrElse Mid(integerPart, 1, 1) = ResourceLoader.StringResources.GetString(29502) Then
                isNegative = True
                integerPart = Strings.Right(integerPart, Len(integerPart) - 1)
            End If

            ' Plain numeric text goes straight to CDbl. Anything else, including an empty integer
            ' part (IsNumeric("") is False), goes through SumNumbersInText.
            If IsNumeric(integerPart) Then
                value = CDbl(integerPart)
            Else
                value = CDbl(SumNumbersInText(integerPart))
            End If

            If fractionPart <> "" Then
                firstDecimal = ""
                secondDecimal = ""
                ' Text before the first resource 29490 becomes the first-level part and the rest
                ' becomes the second-level part. Without 29490, a trailing resource 29496 makes
                ' the whole fraction second-level; otherwise all of it is first-level.
                If InStr(fractionPart, ResourceLoader.StringResources.GetString(29490)) > 0 Then
                    firstDecimal = Strings.Left(fractionPart, InStr(fractionPart, DirectCast(GetStringResource(29490), String)) - 1)
                    secondDecimal = Strings.Right(fractionPart, Len(fractionPart) - InStr(fractionPart, DirectCast(GetStringResource(29490), String)))
                ElseIf Strings.Right(fractionPart, 1) = DirectCast(GetStringResource(29496), String) Then
                    firstDecimal = ""
                    secondDecimal = fractionPart
                Else
                    firstDecimal = fractionPart
                    secondDecimal = ""
                End If

                firstDigits = ""
                secondDigits = ""
                If firstDecimal <> "" Then
                    For p As Integer = 1 To Len(firstDecimal)
                        ' Each character goes through ResolveCommandText with False, and the
                        ' pieces are concatenated and parsed once by CDbl. If the parse fails,
                        ' control jumps to the Catch.
                        firstDigits = firstDigits & ResolveCommandText(Mid(firstDecimal, p, 1), False)
                    Next
                    ' The parsed number is scaled by 0.1. For example, resolved digits "5" add 0.5
                    ' to value.
                    value += CDbl(firstDigits) * 0.1
                End If

                ' A trailing resource 29496 is dropped before the second-level digits are
                ' resolved, so it never reaches CDbl.
                If Strings.Right(secondDecimal, 1) = DirectCast(GetStringResource(29496), String) Then
                    secondDecimal = Strings.Left(secondDecimal, Len(secondDecimal) - 1)
                End If
                If secondDecimal <> "" Then
                    For q As Integer = 1 To Len(secondDecimal)
                        secondDigits = secondDigits & ResolveCommandText(Mid(secondDecimal, q, 1), False)
                    Next
                    ' The parsed number is scaled by 0.01. For example, an integer value of 12
                    ' with first-level digits "5" and second-level digits "3" gives 12 + 0.5 +
                    ' 0.03 = 12.53, or -12.53 if a sign was stripped.
                    value += CDbl(secondDigits) * 0.01
                End If
            End If

            If isNegative Then
                value *= -1
            End If
        Catch ex As Exception
            ' Any exception shows the error through MsgErr. The method then returns value as it
            ' stood at that moment, which may already include the integer part or part of the
            ' fraction.
            ExcelTools.ExcelHelper.MsgErr()
        End Try

        Return value
    End Function

End Class
