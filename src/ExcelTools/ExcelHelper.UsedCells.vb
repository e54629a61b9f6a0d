' Turns the current selection into a union of rectangles, one per selected area. Whole-column
' areas are cut down to the rows of the sheet's used range, and whole-row areas to its columns. On
' any error the user sees the message and the result is Nothing.
Imports EXCEL必备工具箱
Namespace Global.ExcelTools
Partial Module ExcelHelper

    ''' <summary>
    ''' When Sht is omitted the active sheet is used. The selection is always read from the
    ''' application, and a Nothing selection returns Nothing.
    ''' </summary>
    Public Function GetUsedCellsUnion(Optional Sht As Microsoft.Office.Interop.Excel.Worksheet = Nothing) As Microsoft.Office.Interop.Excel.Range
        Dim rg As Microsoft.Office.Interop.Excel.Range
        Dim tmpRang As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim MyRang As Microsoft.Office.Interop.Excel.Range
        Dim App As Microsoft.Office.Interop.Excel.Application = ExcelApp
        Dim I As Integer
        Dim First As Integer, First_Col As Integer, Last As Integer, Last_Col As Integer
        Try
            If App.Selection Is Nothing Then Exit Function
            rg = CType(App.Selection, Microsoft.Office.Interop.Excel.Range)
            If Sht Is Nothing Then Sht = CType(App.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)
            For I = 1 To rg.Areas.Count
                ' Zero means no used-range limit applies, so the area's own bounds fill these
                ' below.
                First = 0
                Last = 0
                First_Col = 0
                Last_Col = 0
                MyRang = rg.Areas(I)
                '整列选中时，取已用区域的首尾行
                If MyRang.Rows.Count = Sht.Rows.Count Then
                    '首行
                    First = CInt(Sht.UsedRange.Cells(1).Row)
                    '尾行
                    Last = First + Sht.UsedRange.Rows.Count - 1
                End If
                '整行选中时，取已用区域的首尾列
                If MyRang.Columns.Count = Sht.Columns.Count Then
                    '首列
                    First_Col = CInt(Sht.UsedRange.Cells(1).Column)
                    '尾列
                    Last_Col = First_Col + Sht.UsedRange.Columns.Count - 1
                End If
                '区域首尾行，列
                If First = 0 Then First = CInt(MyRang.Cells(1).Row)
                If First_Col = 0 Then First_Col = CInt(MyRang.Cells(1).Column)
                ' For area C2:E5, First=2 and Last=2+4-1=5.
                If Last = 0 Then Last = First + MyRang.Rows.Count - 1
                If Last_Col = 0 Then Last_Col = First_Col + MyRang.Columns.Count - 1
                ' The first rectangle seeds the result, because Union needs an existing range to
                ' join onto.
                If tmpRang Is Nothing Then
                    tmpRang = App.Range(App.Cells(First, First_Col), App.Cells(Last, Last_Col))
                Else
                    tmpRang = App.Union(tmpRang, App.Range(App.Cells(First, First_Col), App.Cells(Last, Last_Col)))
                End If
            Next I
            App = Nothing
            GetUsedCellsUnion = tmpRang
        Catch ex As Exception
            ' A selection that is not a Range makes the CType throw, so it ends here.
            GetUsedCellsUnion = Nothing
            MsgBox(ex.Message, vbInformation, msgTitle)
        End Try
    End Function
End Module
End Namespace
