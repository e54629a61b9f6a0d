' The shared helpers the jobs rest on, run on a workbook the Excel stand-in holds.
Public Class HelperTests

    <Fact>
    Public Sub RangeRectsHoldEachAreasCornersAndFindTheCellsInside()
        Dim app As New Excel.Application()
        Dim sheet = CType(app.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        Dim rects = RangeRectClass.RangeToRangeRects(sheet.Range("B2:D5"))

        Assert.Equal(1, rects.Count)
        Assert.Equal({2, 2, 5, 4}, {rects(0).TopLeftRow, rects(0).TopLeftCol, rects(0).BottomRightRow, rects(0).BottomRightCol})
        Assert.True(RangeRectClass.IsCellinRangeRects(rects, 5, 4))
        Assert.False(RangeRectClass.IsCellinRangeRects(rects, 6, 4))
        Assert.False(RangeRectClass.IsCellinRangeRects(rects, 3, 1))
    End Sub
End Class
