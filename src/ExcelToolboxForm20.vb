' Selects the worksheet cells that lie under visible shapes on the active sheet, optionally
' limited to the current selection. Load attaches the form to an owner supplied by ExcelHelper.
' Button1 joins the corner-to-corner cell block of each visible shape into one union, narrows or
' reshapes it according to the radio choices, closes the form and then selects the result.
Imports ExcelTools

Public Class ExcelToolboxForm20
    Private Sub 字体打印格式_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Owner = ExcelHelper.GetOwnerForm(Me)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dispose()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ExcelHelper.RunSelectionAction(Me)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' The value of FirstWorksheetRadio is captured once, but it is only read later when
            ' FirstSelectionRadio is also checked, so the intersect step needs both.
            Dim onlySelection As Boolean = FirstWorksheetRadio.Checked
            Dim rng As Microsoft.Office.Interop.Excel.Range
            Dim rng2 As Microsoft.Office.Interop.Excel.Range
            Dim wks As Microsoft.Office.Interop.Excel.Worksheet
            If ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                Exit Sub
            End If
            wks = CType(ExcelHelper.ExcelApp.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)
            Dim ShapesCount As Integer
            ShapesCount = wks.Shapes.Count
            ' Defaults to every cell on the sheet; it becomes the selection only when
            ' FirstWorksheetRadio is checked, and a non-Range selection aborts first.
            rng2 = wks.Cells
            If FirstWorksheetRadio.Checked = True Then
                If TypeName(ExcelHelper.ExcelApp.Selection) <> "Range" Then
                    MsgBox("您所选择的工作表不是标准工作表", MsgBoxStyle.Information, "中止程序")
                    Exit Sub
                End If
                rng2 = CType(ExcelHelper.ExcelApp.Selection, Microsoft.Office.Interop.Excel.Range)
            End If
            If FirstSelectionRadio.Checked = True Then
                ' ShapesCount includes hidden shapes, so a sheet with only hidden shapes passes
                ' this check and leaves rng as Nothing.
                If ShapesCount = 0 Then
                    MsgBox("未选择工作表中包含内容的单元格", MsgBoxStyle.Information, "中止程序")
                    Exit Sub
                End If
            End If
            rng = Nothing
            Dim shp As Microsoft.Office.Interop.Excel.Shape
            ' The first visible shape seeds rng because Union needs two ranges. For example,
            ' shapes over B2:C3 and E5 give B2:C3,E5.
            For Each shp In wks.Shapes
                If shp.Visible Then
                    Dim rngTopLeft As Microsoft.Office.Interop.Excel.Range = shp.TopLeftCell
                    Dim rngBottomRight As Microsoft.Office.Interop.Excel.Range = shp.BottomRightCell
                    If rng Is Nothing Then
                        rng = wks.Range(rngTopLeft, rngBottomRight)
                    Else
                        rng = ExcelHelper.ExcelApp.Union(rng, wks.Range(rngTopLeft, rngBottomRight))
                    End If
                End If
            Next shp

            If FirstSelectionRadio.Checked = True Then
                If onlySelection Then
                    If rng IsNot Nothing Then
                        ' Intersect yields Nothing when no shape block overlaps the selection,
                        ' which leads to the message branch below.
                        rng = ExcelHelper.ExcelApp.Intersect(rng, rng2)
                    End If
                End If
            Else
                rng = ExcelHelper.GetAreaColumnRange(rng2, rng)
            End If
            ' The form is disposed before the range is selected.
            Dispose()
            If rng IsNot Nothing Then
                rng.Select()
            Else
                MsgBox("宋体全角统一完成", MsgBoxStyle.Information, "中止程序")
            End If
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
