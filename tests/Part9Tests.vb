Imports EXCEL必备工具箱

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
End Class
