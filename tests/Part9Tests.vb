Imports EXCEL必备工具箱
Imports System.Windows.Forms

' Part 5 (issue 9): each form's job through the form's own handlers, on a workbook made in the test.
<Collection("AddIn")>
Public Class Part9Tests
    Private ReadOnly _fixture As AddInFixture

    Public Sub New(fixture As AddInFixture)
        _fixture = fixture
    End Sub

    Private Function NewSheet() As Excel.Worksheet
        Return CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
    End Function

    <Fact>
    Public Sub ShapeCellsFormSelectsTheCellsUnderTheShapesInsideTheSelection()
        Dim sheet = NewSheet()
        Dim a1 = sheet.Range("B2")
        sheet.Shapes.AddShape(Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle, CSng(a1.Left) + 1, CSng(a1.Top) + 1, CSng(a1.Width) * 2, 5)
        Dim far = sheet.Range("H20")
        sheet.Shapes.AddShape(Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle, CSng(far.Left) + 1, CSng(far.Top) + 1, 5, 5)
        sheet.Range("A1:E5").Select()

        Dim form As New ExcelToolboxForm20()
        form.Show()
        form.Button2.PerformClick()
        Assert.True(form.IsDisposed)

        Assert.Equal("$B$2:$D$2", CType(_fixture.App.Selection, Excel.Range).Address)
    End Sub

    <Fact>
    Public Sub PageSetupFormSetsMarginAndHeaderOnTheSheetsWhoseNamesContainTheText()
        Dim book = _fixture.App.Workbooks.Add()
        CType(book.Worksheets(1), Excel.Worksheet).Name = "A"
        For Each name In {"B1", "B2"}
            CType(book.Worksheets.Add(After:=book.Worksheets(book.Worksheets.Count)), Excel.Worksheet).Name = name
        Next

        Dim form As New ExcelToolboxForm14()
        form.Show()
        Application.DoEvents()
        form.Option3.Checked = True
        form.MhToggle.Checked = True
        form.Text2.Text = "B"
        form.cTOP.Checked = True
        form.vTOP.Text = "2.54"
        form.YMleft.Text = "head"
        form.Command1.PerformClick()

        Dim sheets = book.Worksheets.Cast(Of Excel.Worksheet)().ToList()
        Assert.Equal({"", "head", "head"}, sheets.Select(Function(s) s.PageSetup.LeftHeader).ToArray())
        Assert.Equal(72.0, sheets(2).PageSetup.TopMargin, 3)
        Assert.NotEqual(72.0, sheets(0).PageSetup.TopMargin)
    End Sub
    <Fact>
    Public Sub SheetSortFormOrdersTheSheetsByTheValueInTheGivenCell()
        Dim book = _fixture.App.Workbooks.Add()
        CType(book.Worksheets(1), Excel.Worksheet).Name = "S10"
        For Each name In {"S2", "S1"}
            CType(book.Worksheets.Add(After:=book.Worksheets(book.Worksheets.Count)), Excel.Worksheet).Name = name
        Next
        Dim keys = {"k10", "k2", "k1"}
        For i = 1 To 3
            CType(book.Worksheets(i), Excel.Worksheet).Range("C3").Value = keys(i - 1)
        Next

        Dim form As New ExcelToolboxForm15()
        form.Show()
        form.Option1.Checked = True
        form.Text1.Text = "C3"
        form.Command1.PerformClick()

        Assert.Equal({"S1", "S2", "S10"}, book.Worksheets.Cast(Of Excel.Worksheet)().Select(Function(s) s.Name).ToArray())
        Assert.Equal({"S1", "S2", "S10"}, form.List1.Items.Cast(Of String)().ToArray())
        form.Close()
    End Sub
End Class
