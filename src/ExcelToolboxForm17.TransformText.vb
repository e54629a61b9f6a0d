' Implements the split-by-delimiter text operation of this form. TransformText reads the take or
' remove mode, one of three radio options, their count spinners, the combos and the delimiter
' checkboxes, then cuts the input around the nth delimiter that ExcelHelper.FindNthOccurrence
' locates. getDJFcount supplies the total delimiter count so that a count in mirrored mode can be
' turned into a count from the start. ApplyExampleText runs a sample string through TransformText
' to fill the preview box. All three report exceptions through ExcelHelper.MsgErr instead of
' throwing.
Partial Public Class ExcelToolboxForm17
    Inherits Form

    ''' <summary>
    ''' 按分隔符取出或去除指定段的内容
    ''' </summary>
    ''' <param name="S">原文本</param>
    ''' <param name="DJF">分隔符</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function TransformText(S As String, DJF As String) As String
        Dim result As String = ""
        Dim startPos As Integer = 0
        Dim endPos As Integer = 0
        Dim textLength As Integer = Len(S)
        Dim r2End, r2EndIndex, r3Count As Integer
        Dim headPart, tailPart As String
        Try
            ' Text without the delimiter yields an empty string, so no option and no format step
            ' is applied to it.
            If Not S.Contains(DJF) Then
                Return ""
            End If

            '取出
            If DC_HQ.Checked Then
                ' Take mode, option one keeps what comes before the chosen delimiter, treating
                ' startPos as the 1-based position of its first character. For "a,b,c" with the
                ' second comma at 4, Left gives "a,b". A position equal to the text length keeps
                ' the whole text.
                If OptionOneRadio.Checked Then
                    startPos = ExcelTools.ExcelHelper.FindNthOccurrence(S, DJF, CInt(OptionOneCount.Value))
                    If startPos = textLength Then
                        result = S
                    Else
                        result = Strings.Left(S, startPos - 1)
                    End If
                    If startPos < textLength Then
                        ' The delimiter is appended only when startPos lies before the end of the
                        ' text and the checkbox is checked.
                        If DC_R1_Check.Checked Then result = result & DJF
                    End If
                End If

                If OptionTwoRadio.Checked Then
                    startPos = ExcelTools.ExcelHelper.FindNthOccurrence(S, DJF, CInt(OptionTwoFirstCount.Value))
                    r2End = CInt(OptionTwoSecondCount.Value)
                    ' When the combo matches resource string 156528, the count is mirrored. With 4
                    ' delimiters, 1 becomes 4 - 1 + 1 = 4, the last delimiter.
                    If DC_R2_com.Text = ResourceStrings.StringTable.GetString(156528) Then
                        r2End = getDJFcount(S, DJF) - r2End + 1
                    End If
                    ' A mirrored count of zero or less, from a count larger than the delimiters
                    ' present, leaves result empty.
                    If r2End > 0 Then
                        endPos = ExcelTools.ExcelHelper.FindNthOccurrence(S, DJF, r2End)
                        ' Output is produced only when the second delimiter comes after the first;
                        ' otherwise result stays empty.
                        If endPos > startPos Then
                            If endPos >= textLength Then
                                ' Mid takes the text strictly between the two delimiters. For
                                ' "a,b,c,d" with commas at 2 and 6, Mid(S, 3, 3) gives "b,c". When
                                ' endPos reaches the text length, the length is one larger, so the
                                ' last character is included.
                                result = Mid(S, startPos + Len(DJF), endPos - (startPos - 1) - Len(DJF))
                            Else
                                result = Mid(S, startPos + Len(DJF), endPos - startPos - Len(DJF))
                            End If
                            ' The leading delimiter is added only when the segment does not start
                            ' at the first character.
                            If startPos > 1 Then
                                If DC_R2_Check1.Checked Then result = DJF & result
                            End If
                            If endPos < textLength Then
                                If DC_R2_Check2.Checked Then result = result & DJF
                            End If
                        End If
                    End If
                End If

                ' Take mode, option three keeps the text after the chosen delimiter. For "a,b,c"
                ' with the comma at 4, Right(S, 5 - 1 - 3) gives "c".
                If OptionThreeRadio.Checked Then
                    r3Count = CInt(OptionThreeCount.Value)
                    If R3Combo.Text = ResourceStrings.StringTable.GetString(156528) Then
                        r3Count = getDJFcount(S, DJF) - r3Count + 1
                    End If
                    If r3Count > 0 Then
                        startPos = ExcelTools.ExcelHelper.FindNthOccurrence(S, DJF, r3Count)
                        If startPos = textLength Then
                            result = ""
                        Else
                            result = Strings.Right(S, textLength - Len(DJF) - (startPos - 1))
                        End If
                        If startPos < textLength Then
                            If startPos > 1 Then
                                If DC_R3_check.Checked Then result = DJF & result
                            End If
                        End If
                    Else
                        ' A non-positive count returns the whole text only in mirrored mode;
                        ' otherwise result stays empty.
                        If R3Combo.Text = ResourceStrings.StringTable.GetString(156528) Then result = S
                    End If
                End If
            End If

            '去除
            If DC_QC.Checked Then
                ' Remove mode inverts option one. It drops everything up to and including the
                ' chosen delimiter, then puts the delimiter back in front unless the checkbox is
                ' checked, so checking it removes the delimiter too.
                If OptionOneRadio.Checked Then
                    startPos = ExcelTools.ExcelHelper.FindNthOccurrence(S, DJF, CInt(OptionOneCount.Value))
                    If startPos = textLength Then
                        result = ""
                    Else
                        result = Strings.Right(S, Len(S) - (startPos - 1) - Len(DJF))
                    End If
                    If startPos < textLength Then
                        If Not DC_R1_Check.Checked Then result = DJF & result
                    End If
                End If

                If OptionTwoRadio.Checked Then
                    startPos = ExcelTools.ExcelHelper.FindNthOccurrence(S, DJF, CInt(OptionTwoFirstCount.Value))
                    r2EndIndex = CInt(OptionTwoSecondCount.Value)
                    If DC_R2_com.Text = ResourceStrings.StringTable.GetString(156528) Then
                        r2EndIndex = getDJFcount(S, DJF) - r2EndIndex + 1
                    End If
                    If r2EndIndex > 0 Then
                        endPos = ExcelTools.ExcelHelper.FindNthOccurrence(S, DJF, r2EndIndex)
                        If endPos > startPos Then
                            ' Cuts out the middle. For "a,b,c,d" with commas at 2 and 6, headPart
                            ' is "a" and tailPart is "d"; delimiters are added back unless the
                            ' checkboxes are checked, so unchecked boxes give "a,,d".
                            headPart = Strings.Left(S, startPos - 1)
                            tailPart = Strings.Right(S, Len(S) - (endPos - 1) - Len(DJF))
                            If startPos > 1 Then
                                If Not DC_R2_Check1.Checked Then headPart = headPart & DJF
                            End If
                            If endPos < textLength Then
                                If Not DC_R2_Check2.Checked Then tailPart = DJF & tailPart
                            End If
                            result = headPart & tailPart
                        Else
                            ' When the delimiters are out of order or the mirrored count is not
                            ' positive, the text is returned unchanged.
                            result = S
                        End If
                    Else
                        result = S
                    End If
                End If

                ' Remove mode, option three keeps only the text before the chosen delimiter, the
                ' complement of take mode. A non-positive count leaves result empty.
                If OptionThreeRadio.Checked Then
                    r3Count = CInt(OptionThreeCount.Value)
                    If R3Combo.Text = ResourceStrings.StringTable.GetString(156528) Then
                        r3Count = getDJFcount(S, DJF) - r3Count + 1
                    End If
                    If r3Count > 0 Then
                        startPos = ExcelTools.ExcelHelper.FindNthOccurrence(S, DJF, r3Count)
                        If startPos = textLength Then
                            result = S
                        Else
                            result = Strings.Left(S, startPos - 1)
                        End If
                        If startPos < textLength Then
                            If startPos > 1 Then
                                If Not DC_R3_check.Checked Then result = result & DJF
                            End If
                        End If
                    End If
                End If
            End If

            '保持文本格式
            If result <> "" Then
                ' Results accepted by IsDate get the resource-string prefix 19512. Numeric results
                ' get it only when they are longer than 11 characters and lack string 29170, or
                ' when they start with string 11050.
                If IsDate(result) Then result = ResourceStrings.StringTable.GetString(19512) & result
            End If
            If result <> "" Then
                If IsNumeric(result) Then
                    If Len(result) > 11 AndAlso Not result.Contains(ResourceStrings.StringTable.GetString(29170)) Then
                        result = ResourceStrings.StringTable.GetString(19512) & result
                    ElseIf Mid(result, 1, 1) = ResourceStrings.StringTable.GetString(11050) Then
                        result = ResourceStrings.StringTable.GetString(19512) & result
                    End If
                End If
            End If
        Catch wer As Exception
            ' Any exception is reported, and the result built so far is returned.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' 统计分隔符出现的次数
    ''' </summary>
    ''' <param name="S"></param>
    ''' <param name="DJF"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getDJFcount(S As String, DJF As String) As Integer
        Dim t, f As Integer
        f = 0
        t = 0
        Try
            ' Counts non-overlapping occurrences by cutting off everything through each match.
            ' With ",", "a,b,c" becomes "b,c" and then "c", so the count returned is 2.
            Do While S.Contains(DJF)
                f = InStr(S, DJF)
                t = t + 1
                S = Strings.Right(S, Len(S) - (f - 1) - Len(DJF))
            Loop
        Catch ex2 As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
        Return t
    End Function

    Private Sub ApplyExampleText()
        ' The preview is computed only while _isInitialized is False; once it is True, this call
        ' does nothing.
        If _isInitialized = False Then
            Try
                Dim S, DJF As String
                ' The sample text and delimiter come from the resource table and pass through
                ' TransformText, so the preview follows the current control settings.
                S = ResourceStrings.StringTable.GetString(338510)
                DJF = ResourceStrings.StringTable.GetString(5236)
                DC_example.Text = TransformText(S, DJF)
            Catch ex As Exception
                ExcelTools.ExcelHelper.MsgErr()
            End Try
        End If
    End Sub

End Class
