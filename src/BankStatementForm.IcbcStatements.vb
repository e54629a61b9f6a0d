' Two routines turn a text export into a filtered single-field output file. Each opens the output
' at _outputPath as file number 2 and the input at _filePath as file number 1, and discards a
' fixed number of header lines. It then reduces every remaining line to one field, keeps only the
' characters in a resource-defined set, appends a resource suffix and writes the result as one
' output line. Both routines set _recordWritten after each write, report any error in a message
' box and close both file numbers in Finally.
Partial Public Class BankStatementForm
    Inherits System.Windows.Forms.Form


    Sub 工行明细单()
        Try
            FileOpen(2, _outputPath, OpenMode.Output)
            Dim rawLine, lineText, fieldText, ch As String
            Dim markerPos, lineLength, position As Integer
            FileOpen(1, _filePath, OpenMode.Input)
            ' The two header lines are read and discarded without being examined.
            LineInput(1)
            LineInput(1)
            Do While Not EOF(1)
                rawLine = LineInput(1)
                markerPos = InStr(rawLine, ResourceStrings.StringTable.GetString(19512))
                lineText = Strings.Left(rawLine, Len(rawLine) - markerPos)
                markerPos = InStr(lineText, CStr(ExcelTools.ExcelHelper.GetResourceString(73678)))
                ' Starting one character before the marker keeps that character; if the marker is
                ' missing or first, the start is below 1 and Mid raises an error that ends the
                ' run.
                lineText = Mid(lineText, markerPos - 1)
                If Mid(lineText, 2) = CStr(ExcelTools.ExcelHelper.GetResourceString(550762)) Then
                    fieldText = CStr(ExcelTools.ExcelHelper.GetResourceString(5236))
                Else
                    fieldText = ""
                End If
                ' If fewer than two characters remain, Left gets a negative length and raises an
                ' error.
                lineText = Strings.Left(lineText, Len(lineText) - 2)
                lineLength = Len(lineText)
                ' Filters one character at a time, keeping each character found in the allowed set
                ' in its original order.
                For position = 1 To lineLength
                    ch = Strings.Left(Mid(lineText, position), 1)
                    If InStr(CStr(ExcelTools.ExcelHelper.GetResourceString(550768)), ch) > 0 Then
                        fieldText = fieldText & ch
                    End If
                Next
                fieldText = fieldText & ResourceStrings.StringTable.GetString(12510)
                ' Mid from position 2 compares everything after the first character; on a match
                ' the last two characters are dropped.
                If Mid(fieldText, 2) = CStr(ExcelTools.ExcelHelper.GetResourceString(550796)) Then
                    fieldText = Strings.Left(fieldText, Len(fieldText) - 2)
                End If
                PrintLine(2, fieldText)
                ' After the first written line the flag stays True; input with only header lines
                ' leaves it unchanged.
                _recordWritten = True
            Loop
        Catch ex As Exception
            ' Exit Sub here still runs Finally, so both files are closed.
            MsgBox(ex.Message)
            Exit Sub
        Finally
            FileClose(1)
            FileClose(2)
        End Try
    End Sub
    Sub 工行对账单()

        Try
            FileOpen(2, _outputPath, OpenMode.Output)
            Dim lineText, signText, amountText, fieldText, outputText, ch As String
            Dim tabCount, position, lineLength, outputLength As Integer
            Dim field8Start, field9Start, field10Start As Integer
            FileOpen(1, _filePath, OpenMode.Input)
            ' Five header lines are skipped before data rows start.
            lineText = LineInput(1)
            lineText = LineInput(1)
            lineText = LineInput(1)
            lineText = LineInput(1)
            lineText = LineInput(1)
            Do While Not EOF(1)
                lineText = LineInput(1)
                tabCount = 0
                field8Start = 0
                field9Start = 0
                field10Start = 0
                lineLength = Len(lineText)
                ' Only the 8th, 9th and 10th separators matter; each start points just past its
                ' separator.
                For position = 1 To lineLength
                    If Strings.Left(Mid(lineText, position), 1) = ResourceStrings.StringTable.GetString(73678) Then
                        tabCount = tabCount + 1
                        If tabCount = 8 Then
                            field8Start = position + 1
                        End If
                        If tabCount = 9 Then
                            field9Start = position + 1
                        End If
                        If tabCount = 10 Then
                            field10Start = position + 1
                        End If
                    End If
                Next
                ' Subtracting 1 leaves the separator out, e.g. separators at 20 and 26 give start
                ' 21 and length 5, covering characters 21 to 25. With fewer than ten separators a
                ' start stays 0, and Mid raises an error.
                signText = Mid(lineText, field8Start, field9Start - field8Start - 1)
                amountText = Mid(lineText, field9Start, field10Start - field9Start - 1)
                ' A match takes the amount field; otherwise signText with a resource prefix is
                ' used.
                If signText = CStr(ExcelTools.ExcelHelper.GetResourceString(16254)) Then
                    fieldText = amountText
                Else
                    fieldText = ResourceStrings.StringTable.GetString(5236) & signText
                End If
                If Mid(fieldText, 2) = CStr(ExcelTools.ExcelHelper.GetResourceString(550796)) Then
                    fieldText = Strings.Left(fieldText, Len(fieldText) - 2)
                End If
                outputText = ""
                outputLength = Len(fieldText)
                For position = 1 To outputLength
                    ch = Strings.Left(Mid(fieldText, position), 1)
                    If InStr(CInt(ch), CStr(ExcelTools.ExcelHelper.GetResourceString(550768)), ch) > 0 Then
                        outputText = outputText & ch
                    End If
                Next
                outputText = outputText & ResourceStrings.StringTable.GetString(12510)
                PrintLine(2, outputText)
                _recordWritten = True
            Loop
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            ' Both file numbers are released even after an error, so they can be opened again by
            ' the next run.
            FileClose(1)
            FileClose(2)
        End Try
    End Sub

End Class
