' Fills a new Excel workbook with a fixed sample table when the link is clicked. Codes, numbers
' and Chinese labels go into columns A to C of set rows, and then the sheet is formatted. Any
' error is reported through ExcelHelper.MsgErr.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Excel
Partial Public Class ExcelToolboxForm19
    Inherits System.Windows.Forms.Form

    Private Sub OnFormatLinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            ' Adding the workbook first makes its sheet the active one, which the next lines take
            ' as ws.
            ExcelTools.ExcelHelper.ExcelApp.Workbooks.Add()
            Dim ws As Worksheet

            ws = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
            ' Screen updates stay paused while cells are written and are turned back on after
            ' formatting.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False

            ws.Range("a1").Value = "424020"
            ws.Range("b1").Value = "111798"
            ws.Range("c1").Value = "统计单位小类型关联表"

            ws.Range("a18").Value = "42401111"
            ws.Range("b18").Value = "17754"
            ws.Range("c18").Value = "国土资源国家国有资源（资产）管理单位"

            ws.Range("a31").Value = "424160"
            ws.Range("b31").Value = "120492"
            ws.Range("c31").Value = "村民自治组织"

            ws.Range("a32").Value = "42416011"
            ws.Range("b32").Value = "131181"
            ws.Range("c32").Value = "城镇居民委员会"

            ws.Range("a33").Value = "42416021"
            ws.Range("b33").Value = "136668"
            ws.Range("c33").Value = "村（社区）民委员会"

            ws.Range("a34").Value = "42416099"
            ws.Range("b34").Value = "136995"
            ws.Range("c34").Value = "其他村民自治组织"

            ' This sets every row on the sheet to height 24, not just the filled ones.
            ws.Rows.RowHeight = 24
            ws.Range("a1").Font.Bold = True

            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ' Row 35 is the first row below the last written row, 34.
            ws.Range("a35").Select()
            ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.DisplayGridlines = False
        Catch ex As Exception
            ' A failure at any step above ends the handler here.
            ExcelTools.ExcelHelper.MsgErr()
            Exit Sub
        End Try

    End Sub
End Class
