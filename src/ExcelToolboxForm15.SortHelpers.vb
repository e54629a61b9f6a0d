Partial Public Class ExcelToolboxForm15

    ''' <summary>The range whose cells name the sheets in the order wanted (the fourth option).</summary>
    Friend SelectedRange As Excel.Range

    ''' <summary>SourceTextBox holds that range's address on the active sheet; SheetPX reads both.</summary>
    Private Sub ReadSelectedRange(ByVal sender As Object, ByVal e As EventArgs)
        Try
            SelectedRange = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet.Range(SourceTextBox.Text)
        Catch ex As Exception
            SelectedRange = Nothing
        End Try
    End Sub

    Private Shared Function GetOptionFirst(ByVal form As ExcelToolboxForm15) As RadioButton
        Return form.Option1
    End Function

    Private Shared Function GetOptionThird(ByVal form As ExcelToolboxForm15) As RadioButton
        Return form.Option3
    End Function

    Private Shared Function GetOptionFourth(ByVal form As ExcelToolboxForm15) As RadioButton
        Return form.option4
    End Function

    Private Shared Function GetWorkbookSelector(ByVal form As ExcelToolboxForm15) As ComboBox
        Return form.ExcelComboBox
    End Function

    Private Shared Function GetListMain(ByVal form As ExcelToolboxForm15) As ListBox
        Return form.List1
    End Function

    Private Shared Function GetListItems(ByVal list As ListBox) As ListBox.ObjectCollection
        Return list.Items
    End Function

    Private Shared Function GetSheetCount(ByVal sheets As Object) As Integer
        Return sheets.Count
    End Function

    Private Shared Function IsNonEmptyString(ByVal text As String) As Boolean
        Return text <> ""
    End Function

    ''' <summary>Moves the named sheet of the workbook to the given 1-based position.</summary>
    Private Shared Sub PXaction(ByVal wb As Excel.Workbook, ByVal sheetName As String, ByVal position As Integer)
        Dim sheet = wb.Sheets(sheetName)
        If sheet.Index <> position Then sheet.Move(Before:=wb.Sheets(position))
    End Sub

    ''' <summary>Shows the sheets in their new order.</summary>
    Private Sub RefreshAfterSort()
        List1.Items.Clear()
        For Each sheet In ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.Sheets
            List1.Items.Add(sheet.Name)
        Next
    End Sub
End Class
