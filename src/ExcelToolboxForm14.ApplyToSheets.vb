Partial Public Class ExcelToolboxForm14

    ''' <summary>Writes one of the six header and footer boxes into the part of the sheet's page
    ''' setup that the box stands for.</summary>
    Private Sub SetHeaderFooterText(ByVal sheet As Excel.Worksheet, ByVal box As TextBox)
        Dim page As Excel.PageSetup = sheet.PageSetup
        If box Is YMleft Then page.LeftHeader = box.Text
        If box Is YMmiddle Then page.CenterHeader = box.Text
        If box Is YMright Then page.RightHeader = box.Text
        If box Is FooterLeftTextBox Then page.LeftFooter = box.Text
        If box Is YJmiddle Then page.CenterFooter = box.Text
        If box Is YJright Then page.RightFooter = box.Text
    End Sub

    ''' <summary>The OK button's job: the page settings go to every sheet of the active workbook
    ''' (Option1), to the sheet numbered in the spinner (Option2), or to the sheets named in Text2
    ''' (Option3; with MhToggle, the sheets whose names contain it).</summary>
    Friend Sub ApplyToSheets()
        If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub
        Dim book As Excel.Workbook = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook
        For Each sheet As Excel.Worksheet In book.Worksheets
            Dim chosen As Boolean = Option1.Checked
            If Option2.Checked Then chosen = sheet.Index = NumericUpDown1.Value
            If Option3.Checked Then
                chosen = If(MhToggle.Checked, sheet.Name.Contains(Text2.Text), sheet.Name = Text2.Text)
            End If
            If chosen Then 更改页面设置(sheet)
        Next
        Me.Close()
    End Sub

End Class
