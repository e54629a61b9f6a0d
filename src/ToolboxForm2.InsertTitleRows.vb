' Inserts copies of a block of title rows into the active worksheet at regular intervals. The
' title range, start row, end row and interval come from the form's text boxes. The title rows are
' first turned into plain values, then copied into newly inserted rows after every interval of
' data rows. The address of each inserted block is written into the shared undo record, and the
' operation is logged when the loop ends.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ToolboxForm2
    Inherits Form

    Private Sub InsertTitleRows_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim startRow, endRow, interval, titleCount, insertRow As Integer
        Dim targetRows, titleRows As Excel.Range
        Dim lastIndex, index As Integer
        Dim titleStart, titleEnd As Integer
        Dim sheet As Excel.Worksheet

        Try
            '====判断工作簿是否打开
            If GetWorkbookCount(ExcelTools.ExcelHelper.ExcelApp.Workbooks) = 0 Then
                Exit Sub
            End If

            sheet = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)
            If ExcelTools.ExcelHelper.IsSheetBlank(sheet, False) Then
                MsgBox(GetLocalizedText(431270), MsgBoxStyle.Information, GetLocalizedText(3290))
                Exit Sub
            End If

            If sheet.ProtectContents Then
                MsgBox(ResourceLoader.StringResources.GetString(431312), MsgBoxStyle.Information, GetLocalizedText(3290))
                Exit Sub
            End If

            ' CInt throws on non-numeric text, and the Catch below handles that.
            titleStart = CInt(BTH_TitleStart.Text)
            titleEnd = CInt(BTH_TitleEND.Text)
            startRow = CInt(BTH_KS.Text)
            endRow = CInt(BTH_JS.Text)
            interval = CInt(BTH_JG.Text)
            ' The count includes both ends, so titles 1 to 2 give 2.
            titleCount = titleEnd - titleStart + 1

            ' When data begins right below the titles, the first block of data is kept, so titles
            ' 1 to 2, start 3 and interval 5 make the start row 8.
            If startRow = titleEnd + 1 Then
                startRow = startRow + interval
            End If

            If startRow > endRow Then
                Exit Sub
            End If

            ' If the span is over 50000 rows, the user is asked, and answering Yes cancels.
            If endRow - startRow > 50000 Then
                If MsgBox(ResourceLoader.StringResources.GetString(430556), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, ResourceLoader.StringResources.GetString(3290)) = MsgBoxResult.Yes Then
                    Exit Sub
                End If
            End If

            insertRow = 0
            targetRows = Nothing
            titleRows = CType(sheet.Rows(titleStart & GetLocalizedText(12522) & titleEnd), Excel.Range)
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            titleRows.Select()

            ' Reads a selection property by a looked-up name and compares it with the title rows'
            ' address. A mismatch restores screen updating and aborts.
            If CallByName(ExcelTools.ExcelHelper.ExcelApp.Selection, GetLocalizedText(45394), CallType.Get) <> titleRows.Address Then
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                MsgBox(GetLocalizedText(431354), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If

            ' Pasting values onto the titles themselves means every copy holds fixed values, not
            ' formulas.
            titleRows.Copy()
            titleRows.PasteSpecial(Excel.XlPasteType.xlPasteValues, Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)

            ExcelTools.ExcelHelper.UndoRecord.CurrentWorkbook = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook
            ExcelTools.ExcelHelper.UndoRecord.CurrentSheet = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)
            ExcelTools.ExcelHelper.UndoRecord.SheetInfos = Nothing
            ' Only slot 1 is used, and slot 0 stays empty.
            ExcelTools.ExcelHelper.UndoRecord.SheetInfos = New ExcelTools.ExcelHelper.UndoRecord.SheetInfo(1) {}
            ExcelTools.ExcelHelper.UndoRecord.SheetInfos(1).Visibility = ExcelTools.ExcelHelper.UndoRecord.SheetVisibility.Value2
            ExcelTools.ExcelHelper.UndoRecord.SheetInfos(1).Name = sheet.Name

            ' Gives the last loop index: start 8, end 30 and interval 5 make 22/5 = 4.4, so 4,
            ' which means five insertions.
            lastIndex = CInt(Int((endRow - startRow) / interval))

            For index = 0 To lastIndex
                ' Each earlier insertion pushes later rows down by titleCount, so with 2 title
                ' rows the inserts go at rows 8, 15, 22 and so on.
                insertRow = startRow + index * (interval + titleCount)
                targetRows = CType(sheet.Rows(insertRow & GetLocalizedText(12522) & (insertRow + titleCount - 1)), Excel.Range)
                If index = 0 Then
                    ' Addresses is also used from 1 and grows by one slot per block. Each address
                    ' is taken before the insert, where the new block will sit.
                    ExcelTools.ExcelHelper.UndoRecord.SheetInfos(1).Addresses = New String(1) {}
                Else
                    ReDim Preserve ExcelTools.ExcelHelper.UndoRecord.SheetInfos(1).Addresses(index + 1)
                End If
                ExcelTools.ExcelHelper.UndoRecord.SheetInfos(1).Addresses(index + 1) = targetRows.Address(False)
                targetRows.Insert(Excel.XlDirection.xlDown)
                titleRows.Copy(sheet.Rows(insertRow & ResourceLoader.StringResources.GetString(12522) & (insertRow + titleCount - 1)))
            Next

            ExcelTools.ExcelHelper.ExcelApp.CutCopyMode = False
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ' Calls a method, found by its looked-up name, on the first cell once the loop has
            ' finished.
            CallByName(ExcelTools.ExcelHelper.ExcelApp.Cells(1), ResourceLoader.StringResources.GetString(10800), CallType.Method)
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(ResourceLoader.StringResources.GetString(431430))
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
