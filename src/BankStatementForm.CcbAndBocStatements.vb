' Turns two kinds of bank statement into a list of values in the output file, one value per line,
' each ending with a comma. The first method reads a text export and writes signed amounts for
' entries that match the year and month chosen in the two up-down controls. The second opens the
' first sheet of a workbook read-only through the shared Excel instance and writes one description
' for each row from row 7 down. Both methods write to file number 2 and set _recordWritten after
' each write.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class BankStatementForm
    Inherits Form

#Region "建行简版网银"
    Sub 建行简版网银()
        Try
            Dim Row1 As String = ""
            Dim Line4 As String = ""
            Dim temp As Object
            Dim L As Integer
            Dim e As Integer
            Dim Comma1 As Integer, Comma2 As Integer, Comma3 As Integer, Comma4 As Integer, Comma5 As Integer
            Dim x As Decimal
            FileOpen(2, _outputPath, OpenMode.Output)
            FileOpen(1, _filePath, OpenMode.Input)
            e = UpDown2.Value
            ' Months below 10 get a resource string placed between year and month; months of 10 or
            ' more are joined directly, so 12 gives the year followed by "12".
            If e < 10 Then
                Row1 = UpDown1.Value & CStr(ExcelTools.ExcelHelper.GetResourceString(11050)) & e
            End If
            If e >= 10 Then
                Row1 = UpDown1.Value & e
            End If
            Do While Not EOF(1)
                Line4 = LineInput(1)
                temp = Split(Line4, "凭证打印")
                ' The upper bound is UBound minus one, so the text after the last "凭证打印" marker is
                ' skipped, and so is a line that has no marker at all.
                For L = 0 To UBound(temp) - 1
                    Line4 = CStr(temp(L))
                    If Strings.Left(Line4, 6) = Row1 Then
                        Comma1 = InStr(Line4, ",")
                        ' Each comma is found in the text after the previous one, then shifted
                        ' back by that offset; if no comma is found, InStr returns 0, so the
                        ' position equals the previous comma.
                        Comma2 = InStr(Strings.Right(Line4, Len(Line4) - Comma1), ",") + Comma1
                        Comma3 = InStr(Strings.Right(Line4, Len(Line4) - Comma2), ",") + Comma2
                        Comma4 = InStr(Strings.Right(Line4, Len(Line4) - Comma3), ",") + Comma3
                        Comma5 = InStr(Strings.Right(Line4, Len(Line4) - Comma4), ",") + Comma4
                        ' The amount sits between the fourth and fifth commas; a "0" right after
                        ' the third comma flips it, so 120.50 is written as -120.5.
                        x = CDec(Mid(Line4, Comma4 + 1, Comma5 - Comma4 - 1))
                        If CShort(Mid(Line4, Comma3 + 1, 1)) = 0 Then
                            x = -x
                        End If
                        PrintLine(2, x & ",")
                        _recordWritten = True
                    End If
                Next
            Loop
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Both file numbers are closed even when a parse error ends the loop early.
            FileClose(1)
            FileClose(2)
        End Try
    End Sub
#End Region

#Region "中行网银"
    Sub 中行网银()
        Try
            Dim I As Integer = 0
            Dim D As String
            Dim S As Excel.Worksheet
            Dim wkX As Excel.Workbook
            Dim RC As Integer
            D = ""
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            wkX = ExcelTools.ExcelHelper.ExcelApp.Workbooks.Open(_filePath, False, True)
            FileOpen(2, _outputPath, OpenMode.Output)
            S = wkX.Sheets(1)
            RC = GetRangeCount(S.UsedRange.Rows)
            I = 7

            While I <= RC
                ' D keeps its value between rows, so a row that matches none of these prefixes
                ' writes the previous row's description again.
                If Strings.Left(CStr(S.Cells(I, 4)), 2) = "借:" Or Strings.Left(CStr(S.Cells(I, 4)), 2) = "贷:" Then
                    D = CStr(S.Cells(I, 6))
                End If
                If Strings.Left(CStr(S.Cells(I, 4)), 2) = CStr(ExcelTools.ExcelHelper.GetResourceString(550820)) Or Strings.Left(CStr(S.Cells(I, 4)), 2) = CStr(ExcelTools.ExcelHelper.GetResourceString(550828)) Then
                    D = CStr(ExcelTools.ExcelHelper.GetResourceString(5236)) & CStr(S.Cells(I, 6))
                End If
                If Strings.Left(D, 2) = "业务" Then
                    D = Strings.Right(D, Len(D) - 2)
                End If
                PrintLine(2, D & ",")
                _recordWritten = True

                I = I + 1
            End While

            S = Nothing
            ' The workbook is closed without saving.
            wkX.Close(False)
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            FileClose(2)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region


End Class
