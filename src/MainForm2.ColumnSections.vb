' Reflows a long table on the active Excel sheet into several side-by-side sections per printed
' page when FlButton is clicked, using the form's spin boxes and check boxes. Data rows from the
' start row to the last row are moved in blocks of rowsPerPage rows into column groups to the
' right. Column widths, header rows, per-page headers, page breaks and fit-to-width are then
' applied. The layout numbers are stored as two format conditions on cell A1, which a later run
' inspects before it goes ahead. The form hides while Excel works, closes on success, and
' reappears with the error text on failure.
Imports Microsoft.Office.Interop

Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form

#Region "自动分割"
    Private Sub ApplyFormatting(sender As System.Object, e As System.EventArgs) Handles FlButton.Click
        Dim rowsPerPage, startRow, lastRow, j, pageCount, headerRows, blockStart, blockEnd, targetRow, targetCol As Integer
        Dim sheetName, rangeAddress As String
        Dim breakRow, i As Integer
        Dim xlapp As Excel.Application
        Dim conditions As Object
        Dim k As Integer
        Dim sectionCount, colsPerSection As Integer
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub

            Dim CurrentSheet As Excel.Worksheet = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet

            ' Sheet row and column limits, used only by the checks below.
            Dim MaxRow = CurrentSheet.Cells.Rows.Count
            Dim MaxCol = CurrentSheet.Cells.Columns.Count

            sectionCount = CInt(SectionCountSpin.Value)
            colsPerSection = CInt(ColumnCountSpin.Value)
            rowsPerPage = CInt(PerPageRowsSpin.Value)
            startRow = CInt(YL_StartH.Value)
            lastRow = CInt(YL_LastH.Value)

            If sectionCount * colsPerSection > MaxCol Then
                MsgBox("", MsgBoxStyle.OkOnly, "")
                Exit Sub
            End If
            ' The first page's header rows plus its data rows must fit within half of the sheet's
            ' rows.
            If rowsPerPage + (startRow - 1) > MaxRow \ 2 Then
                MsgBox("", MsgBoxStyle.OkOnly, "")
                Exit Sub
            End If
            If startRow < 1 Or startRow > MaxRow Then
                MsgBox("", MsgBoxStyle.OkOnly, "")
                Exit Sub
            End If
            If lastRow > MaxRow Then
                MsgBox("", MsgBoxStyle.OkOnly, "")
                Exit Sub
            End If

            ' Row count less one, integer division, plus one. For example, rows 2 to 201 (200 rows)
            ' at 50 rows and 3 sections give 199 \ 150 + 1 = 2 pages.
            pageCount = (lastRow - startRow) \ (rowsPerPage * sectionCount) + 1
            xlapp = ExcelTools.ExcelHelper.ExcelApp

            ' If A1 carries two conditions shaped like those written at the end of this method,
            ' the sheet looks already laid out, so the user must confirm, with No as the default
            ' button. Errors while reading the condition are ignored.
            If xlapp.Cells(1).FormatConditions.Count = 2 Then
                Try
                    If xlapp.Cells(1).FormatConditions(1).Formula1 = "" Then
                        If MsgBox("", MsgBoxStyle.YesNo + MsgBoxStyle.Information + MsgBoxStyle.DefaultButton2, "") = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If
                Catch ex As Exception
                End Try
            End If

            ' The form is hidden and screen updating is turned off during the many range moves;
            ' the Catch block undoes both.
            Me.Hide()
            xlapp.ScreenUpdating = False

            '-------新增工作表
            If YL_新增工作表.Checked Then
                ' The name and data address are taken before Copy because the copy becomes the
                ' active sheet. With linking on, the copy's data area becomes links to the
                ' original sheet, so the reflow moves those links.
                sheetName = xlapp.ActiveSheet.Name
                rangeAddress = xlapp.Range(xlapp.Cells(startRow, 1), xlapp.Cells(lastRow, colsPerSection)).Address
                xlapp.ActiveSheet.Copy(After:=xlapp.ActiveSheet)
                '--------进行选项卡链接
                If YL_链接方式.Checked Then
                    xlapp.Sheets(sheetName).Range(rangeAddress).Copy()
                    xlapp.ActiveSheet.Range(rangeAddress).Select()
                    xlapp.ActiveSheet.Paste(Link:=True)
                End If
            End If

            xlapp.ActiveWindow.DisplayZeros = False
            xlapp.ActiveWindow.DisplayGridlines = False

            ' The whole sheet is replaced by its values, so blocks copied later carry no formulas
            ' whose references could shift.
            If YL_清除公式.Enabled And YL_清除公式.Checked Then
                xlapp.Cells.Copy()
                xlapp.Cells.PasteSpecial(Excel.XlPasteType.xlPasteValues)
            End If

            ' Page i's first section already sits at startRow + rowsPerPage*(i-1). Each j then
            ' moves the next rowsPerPage rows to column colsPerSection*j+1. For example, with
            ' start row 2, 50 rows and 3 sections, page 1 takes rows 52-101 and then the rows that
            ' move up into 52-101.
            For i = 1 To pageCount
                blockStart = startRow + rowsPerPage * i
                blockEnd = blockStart + rowsPerPage - 1
                For j = 1 To sectionCount - 1
                    targetRow = blockStart - rowsPerPage
                    targetCol = colsPerSection * j + 1
                    ' Cut moves the cells, so formulas pointing at them follow. Copy is used only
                    ' when cut mode is off and formulas were cleared.
                    If CutModeCheck.Checked Or Not YL_清除公式.Checked Then
                        xlapp.Range(xlapp.Cells(blockStart, 1), xlapp.Cells(blockEnd, colsPerSection)).Cut(xlapp.Cells(targetRow, targetCol))
                    Else
                        xlapp.Range(xlapp.Cells(blockStart, 1), xlapp.Cells(blockEnd, colsPerSection)).Copy(xlapp.Cells(targetRow, targetCol))
                    End If
                    ' Deleting the moved rows pulls the following rows up into blockStart, so the
                    ' next j reads from the same address.
                    xlapp.Range(xlapp.Rows(blockStart), xlapp.Rows(blockEnd)).Delete()
                Next
            Next

            ' With several header rows and B1 empty, row 1 is treated as a title, and its
            ' alignment is spread across every section.
            If startRow > 2 And Len(Trim(xlapp.Cells(2).Value)) = 0 Then
                xlapp.Range(xlapp.Cells(1, 2), xlapp.Cells(1, colsPerSection * sectionCount)).HorizontalAlignment = xlapp.Cells(1).HorizontalAlignment
            End If

            ' Each section takes the widths of the first section's columns.
            For i = 0 To sectionCount - 1
                For k = 1 To colsPerSection
                    xlapp.Columns(k + colsPerSection * i).ColumnWidth = xlapp.Columns(k).ColumnWidth
                Next
            Next

            headerRows = startRow - 1
            ' The header rows above the data are repeated over each section. Row 1 is left out
            ' when it looks like a title.
            If startRow = 2 Then
                xlapp.Range(xlapp.Cells(1, 1), xlapp.Cells(1, colsPerSection)).Copy(xlapp.Range(xlapp.Cells(1, colsPerSection + 1), xlapp.Cells(1, colsPerSection * sectionCount)))
            ElseIf startRow > 2 Then
                If Len(Trim(xlapp.Cells(2).Value)) > 0 And colsPerSection > 1 Then
                    xlapp.Range(xlapp.Cells(1, 1), xlapp.Cells(headerRows, colsPerSection)).Copy(xlapp.Range(xlapp.Cells(1, colsPerSection + 1), xlapp.Cells(headerRows, colsPerSection * sectionCount)))
                Else
                    xlapp.Range(xlapp.Cells(2, 1), xlapp.Cells(headerRows, colsPerSection)).Copy(xlapp.Range(xlapp.Cells(2, colsPerSection + 1), xlapp.Cells(headerRows, colsPerSection * sectionCount)))
                End If
            End If
            headerRows = startRow - 1

            ' The header rows are inserted before each later page. With 1 header row and 50 rows
            ' per page, inserts land at rows 52, then 103.
            If YL_每页独立表头.Checked And startRow > 1 Then
                xlapp.ActiveSheet.PageSetup.PrintTitleRows = ""
                xlapp.ActiveSheet.PageSetup.PrintTitleColumns = ""
                For i = 1 To pageCount - 1
                    xlapp.Range(xlapp.Rows(1), xlapp.Rows(headerRows)).Copy()
                    xlapp.Rows((headerRows + rowsPerPage) * i + 1).Insert(Shift:=Excel.XlDirection.xlDown)
                Next
            End If

            If FitToWidthCheck.Checked Then
                xlapp.ActiveSheet.PageSetup.Zoom = False
                xlapp.ActiveSheet.PageSetup.FitToPagesWide = 1
                xlapp.ActiveSheet.PageSetup.FitToPagesTall = False
            End If

            If YL_分页符.Checked Then
                For i = 1 To pageCount - 1
                    If YL_每页独立表头.Checked Then
                        ' Breaks follow the same spacing as the inserted headers. Without them, a
                        ' break falls at 1 + 50*i + 1, for example row 52.
                        breakRow = (headerRows + rowsPerPage) * i + 1
                    Else
                        breakRow = headerRows + rowsPerPage * i + 1
                    End If
                    xlapp.ActiveSheet.HPageBreaks.Add(Before:=xlapp.Cells(breakRow, 1))
                Next
            End If

            ' The page count, header row count and rows per page are stored on A1 for the check
            ' near the start of a later run.
            If startRow > 1 Then
                conditions = xlapp.Cells(1).FormatConditions
                conditions.Delete()
                conditions.Add(Type:=Excel.XlFormatConditionType.xlCellValue, Operator:=Excel.XlFormatConditionOperator.xlBetween, Formula1:="", Formula2:=CStr(pageCount))
                conditions.Add(Type:=Excel.XlFormatConditionType.xlCellValue, Operator:=Excel.XlFormatConditionOperator.xlBetween, Formula1:=CStr(startRow - 1), Formula2:=CStr(rowsPerPage))
                conditions = Nothing
            End If

            xlapp.ScreenUpdating = True
            xlapp.Cells(1, 1).Select()
            ' Clears the marching-ants copy state left by the cut, copy and paste steps.
            xlapp.CutCopyMode = 0

            If PrintTitleCheck.CheckState = CheckState.Checked Then
                xlapp.ActiveWindow.SelectedSheets.PrintPreview()
            End If

            Me.Close()
            xlapp = Nothing
        Catch ex As Exception
            ' Screen updating is restored and the form shown again, so a failure partway leaves
            ' Excel usable.
            Beep()
            If xlapp IsNot Nothing Then xlapp.ScreenUpdating = True
            Me.Show()
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "")
        End Try
    End Sub
#End Region

End Class
