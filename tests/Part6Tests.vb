Imports System.Windows.Forms
Imports Microsoft.Office.Tools.Ribbon
Imports EXCEL必备工具箱

' Part 2 (issue 6): the 导入图片 options window, the picture-insert window it opens, and About.
<Collection("AddIn")>
Public Class Part6Tests
    Private ReadOnly _fixture As AddInFixture

    Public Sub New(fixture As AddInFixture)
        _fixture = fixture
    End Sub

    Private Function ClickDrtp() As ExcelToolboxForm13
        Dim ribbon = _fixture.Loaded.Ribbons.Single(Function(r) r.GetType().Name = "ExcelToolboxRibbon")
        ribbon.Tabs.SelectMany(Function(t) t.Groups).SelectMany(Function(g) g.Items).OfType(Of RibbonClickable)().Single(Function(c) c.Name = "DRTP").PerformClick()
        Return Application.OpenForms.OfType(Of ExcelToolboxForm13)().Last()
    End Function

    <Fact>
    Public Sub ImportPicturesButtonOpensOptionsThatAreKeptAndHandsOnToTheInsertWindow()
        Dim options = ClickDrtp()
        options.DRTP_chkCM.Checked = True
        options.DRTP_ZBDR.Checked = True
        Assert.Equal("1", ExcelTools.ExcelHelper.GetLocalizedText("复选名称"))
        Assert.Equal("1", ExcelTools.ExcelHelper.GetLocalizedText("转置区域"))
        options.DRTP_chkCM.Checked = False
        Assert.Equal("", ExcelTools.ExcelHelper.GetLocalizedText("复选名称"))

        options.Command1.PerformClick()
        Dim insert = Application.OpenForms.OfType(Of ImageInsertForm)().Last()
        Assert.False(options.Visible)
        insert.Button2.PerformClick()
        Assert.Equal(insert.SheetNameTextBox.Text, ExcelTools.ExcelHelper.GetLocalizedText(insert.SheetNameTextBox.Parent.Name & ".SheetNameTextBox"))
        insert.Close()
        options.Close()
    End Sub

    <Fact>
    Public Sub ANegativeMarginIsKeptAsEmpty()
        Dim options = ClickDrtp()
        Dim key = CStr(ExcelTools.ExcelHelper.GetResourceString(478974))
        options.tLeftRightBlank.Text = "4"
        Assert.Equal("4", ExcelTools.ExcelHelper.GetLocalizedText(key))
        options.tLeftRightBlank.Text = "-3"
        Assert.Equal("", ExcelTools.ExcelHelper.GetLocalizedText(key))
        options.Close()
    End Sub

    <Fact>
    Public Sub AboutShowsTheRegisterCaptionAndTheFirstOptionWithNoFolderKept()
        ExcelTools.ExcelHelper.SourceFolder = ""
        Dim about As New About()
        about.Show()
        Assert.Equal(CStr(ExcelTools.ExcelHelper.GetResourceString(502150)), about.ZCHE.Text)
        Assert.True(about.RadioButton1.Checked)
        Assert.False(about.Label6.Visible)
        about.Close()
    End Sub
End Class
