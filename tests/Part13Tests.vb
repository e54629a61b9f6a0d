Imports EXCEL必备工具箱

' Part 9 (issue 13): each form's job through the form's own handlers, on a workbook made in the test.
<Collection("AddIn")>
Public Class Part13Tests
    Private ReadOnly _fixture As AddInFixture

    Public Sub New(fixture As AddInFixture)
        _fixture = fixture
    End Sub

    <Fact>
    Public Sub RoundingFormPreviewsBothNumbersToTheMultipleUpOrDown()
        Dim form As New ToolboxForm26()
        form.Show()
        form.TS_JS.Text = "0.5"
        form.TS_text1.Text = "7.3"
        form.TS_text2.Text = "8.1"
        Assert.Equal({"7.5", "8.5"}, {form.ResultLabelOne.Text, form.ResultLabelTwo.Text})

        form.ExtraRadioTwo.Checked = True
        Assert.Equal({"7", "8"}, {form.ResultLabelOne.Text, form.ResultLabelTwo.Text})

        ' A multiple that is not a number leaves the previews as they were.
        form.TS_JS.Text = "x"
        Assert.Equal("7", form.ResultLabelOne.Text)
        form.Close()
    End Sub
End Class
