' Lets the user pick a worksheet area through Excel's InputBox, where type 8 asks for a cell
' reference. The pick is cut down to one row or one column inside the sheet's used range, then
' stored in _selectedRange with its relative A1 address shown in ZDY_Tseries.
Imports Microsoft.Office.Interop.Excel

Partial Public Class ToolboxForm32
    Inherits Form

    Private Sub SelectRangeButton_Click(sender As Object, e As EventArgs)
        Dim F_Lx As Range
        Try
            Me.Hide()
            Dim XX As Object = ExcelTools.ExcelHelper.ExcelApp.InputBox("请拾取要进行分列的数据区域!", "提示", , Me.Left, Me.Top, , , 8)
            ' The form is shown again before any check, so it comes back even when the pick is
            ' rejected.
            Me.Show()
            If TypeName(XX) <> CStr(ToVariant(3388)) Then Exit Sub
            F_Lx = CType(XX, Range)
            ' A pick such as "A1:A3,C1" keeps only A1:A3.
            F_Lx = F_Lx.Areas(1)
            If F_Lx.Rows.Count > 1 AndAlso F_Lx.Columns.Count > 1 Then
                MsgBox("请仅选择单行或者单列区域!", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If
            Dim Ws_Д As Worksheet = CType(F_Lx.Parent, Worksheet)
            ' Intersect gives Nothing when the pick lies wholly outside the used range, which is
            ' handled below by clearing the earlier selection.
            F_Lx = ExcelTools.ExcelHelper.ExcelApp.Intersect(F_Lx, Ws_Д.UsedRange)
            If F_Lx Is Nothing Then
                MsgBox(ToVariant(425300), MsgBoxStyle.Information, "提示")
                _selectedRange = Nothing
                ZDY_Tseries.Text = ""
                Exit Sub
            End If
            _selectedRange = F_Lx
            ZDY_Tseries.Text = _selectedRange.Address(False, False, XlReferenceStyle.xlA1)
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
