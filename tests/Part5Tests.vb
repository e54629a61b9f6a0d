' ExcelToolboxForm11 and the forms it opens, on a workbook made in the test.
<Collection("AddIn")>
Public Class Part5Tests
    Private ReadOnly _fixture As AddInFixture

    Public Sub New(fixture As AddInFixture)
        _fixture = fixture
    End Sub

    <Fact>
    Public Sub CommentSizeUndoButtonBringsBackTheCellsOfTheLastChange()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Value = 12
        sheet.Range("A2").Formula = "=A1*2"
        ExcelTools.ExcelHelper.DebugLogSink.BackupRange(sheet.Range("A1:A2"), 0)
        sheet.Range("A1").Value = "x"
        sheet.Range("A2").Value = ""
        ExcelTools.ExcelHelper.DebugLogSink.RecordOperation("test")

        Using form As New EXCEL必备工具箱.CommentSizeForm
            form.Show()
            form.Button1.PerformClick()
            Assert.Equal("12", CStr(sheet.Range("A1").Value))
            Assert.Equal("=A1*2", CStr(sheet.Range("A2").Formula))
            ' Nothing left to undo: a second click changes nothing.
            sheet.Range("A1").Value = "y"
            form.Button1.PerformClick()
            Assert.Equal("y", CStr(sheet.Range("A1").Value))
        End Using
    End Sub
End Class
