' Reads rows from the first worksheet of the workbook at _filePath, opened read-only, and writes
' one line per qualifying row to _outputPath through file number 2, setting _recordWritten once a
' line is written.
Imports Microsoft.Office.Interop
Partial Public Class BankStatementForm
    Inherits System.Windows.Forms.Form

    Friend Shared _defaultInstance As BankStatementForm

    Public Sub 大唐财务公司网银()
        Dim i%, j%, g$
        Dim s
        Dim wk As Excel.Workbook, st As Excel.Worksheet
        Dim r%
        Try
            Dim k$ = ""

            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False

            wk = ExcelTools.ExcelHelper.ExcelApp.Workbooks.Open(_filePath, False, True)
            FileOpen(2, _outputPath, OpenMode.Output)

            st = wk.Sheets(1)
            ' The loop stops one row short of the used range's row count.
            r = st.UsedRange.Rows.Count - 1

            ' Data rows are read from row 7 onward.
            For i = 7 To r
                If Len(st.Cells(i, 3)) > 8 Then
                    s = st.Cells(i, 7).Value
                    ' k is kept across rows, so a row where columns 7 and 8 are both zero reuses
                    ' the previous row's k; column 7 drops its last character.
                    If Math.Abs(s) <> 0 Then k = "" & Strings.Left(s, Len(s) - 1)
                    ' Checked after column 7, so column 8 wins when both are nonzero.
                    If Math.Abs(st.Cells(i, 8)) <> 0 Then k = st.Cells(i, 8)
                    If Strings.Left(k, 2) = "" Then k = Strings.Right(k, Len(k) - 2)
                    g = ""
                    For j = 1 To Len(k)
                        s = Strings.Right(Strings.Left(k, j), 1)
                        If InStr("", s) > 0 Then g = g & s
                    Next j
                    Print(2, g & "")
                    _recordWritten = True
                End If
            Next i

            st = Nothing
            wk.Close(False)
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Releases file number 2 whether or not reading failed.
            FileClose(2)
        End Try
    End Sub

End Class
