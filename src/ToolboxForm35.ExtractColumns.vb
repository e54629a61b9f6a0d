' Lets the user pick a worksheet range through Excel's input box and fills SZ_ComboBox1 with one
' entry per column of the range's first row. Selections with several areas, with no overlap with
' the used range, or with a single row after trimming clear _currentRange and SZ_tQY. On success,
' the untrimmed selection is stored, its address is shown, and its workbook and sheet are
' activated so it can be selected. Any exception is passed to ExcelHelper.MsgErr.
Imports Microsoft.Office.Interop.Excel

Partial Public Class ToolboxForm35
    Inherits System.Windows.Forms.Form

    Private Sub RunColumnExtraction(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SZ_Button4.Click
        Try
            ' The form is hidden so the user can click cells, and it is shown again whatever the
            ' input box returns.
            Me.Hide()
            Dim xjqx
            ' Type 8 asks Excel for a cell reference.
            xjqx = ExcelTools.ExcelHelper.ExcelApp.InputBox("请选择区域", "提示", , Me.Left, Me.Top, , , 8)
            Me.Show()
            If TypeName(xjqx) = GetResourceString(3388) Then
                Dim b As Range
                b = xjqx
                Dim ws As Worksheet
                Dim wb As Workbook
                Dim lastCol As Integer, i As Integer
                Dim n As String
                ws = b.Parent
                If b.Areas.Count > 1 Then
                    MsgBox("该功能仅支持单单元格或连续区域操作！", MsgBoxStyle.Information, "提示")
                    _currentRange = Nothing
                    SZ_tQY.Text = ""
                    Exit Sub
                End If
                ' Trimming to the used range means that, for example, whole columns A:C on data in
                ' rows 1 to 5 become A1:C5. Intersect gives Nothing when there is no overlap.
                b = ExcelTools.ExcelHelper.ExcelApp.Intersect(b, ws.UsedRange)
                If b Is Nothing Then
                    MsgBox("获得的数据区域不可用！请重新选择！", MsgBoxStyle.Information, "提示")
                    _currentRange = Nothing
                    SZ_tQY.Text = ""
                    Exit Sub
                End If
                ' With the trimmed range, A1:C1 is rejected, while A1:C5 gives three combo
                ' entries.
                If b.Rows.Count > 1 Then
                    n = ""
                    SZ_ComboBox1.Items.Clear()
                    b = b.Rows(1)
                    lastCol = b.Columns.Count
                    For i = 1 To lastCol
                        n = CallByName(b.Columns(i), GetResourceString(45394), CallType.Get, False, False)
                        ' The address is the column letters followed by the row number, so
                        ' dropping the row's digits leaves the column label.
                        n = Mid(n, 1, Len(n) - Len(CStr(b.Row)))
                        SZ_ComboBox1.Items.Add(n & GetResourceString(30720))
                    Next
                    ' The original selection is kept here, not the trimmed range.
                    _currentRange = xjqx
                    SZ_tQY.Text = _currentRange.Address(False, False)
                    ws = _currentRange.Parent
                    wb = ws.Parent
                    If wb.FullName = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.FullName Then
                        '当前工作簿
                    Else
                        wb.Activate()
                    End If
                    ' Range.Select fails unless its sheet is active, so the sheet is activated
                    ' first.
                    ws.Activate()
                    _currentRange.Select()
                Else
                    MsgBox(GetResourceString(100964), MsgBoxStyle.Information, "提示")
                    _currentRange = Nothing
                    SZ_tQY.Text = ""
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Friend Shared Function GetResourceString(ByVal id As Integer) As String
        Return ResourceStrings.StringTable.GetString(id)
    End Function

End Class
