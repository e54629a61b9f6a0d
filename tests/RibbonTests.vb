Imports System.Windows.Forms
Imports EXCEL必备工具箱
Imports Microsoft.Office.Tools.Ribbon

<Collection("AddIn")>
Public Class RibbonTests
    Private ReadOnly _fixture As AddInFixture

    Public Sub New(fixture As AddInFixture)
        _fixture = fixture
    End Sub

    ''' <summary>The control with this ribbon id (its Name), found in the tabs and groups the host shows.</summary>
    Private Function FindControl(id As String) As RibbonClickable
        Dim ribbon = _fixture.Loaded.Ribbons.Single(Function(r) r.GetType().Name = "ExcelToolboxRibbon")
        Return ribbon.Tabs.SelectMany(Function(t) t.Groups).SelectMany(Function(g) g.Items).OfType(Of RibbonClickable)().Single(Function(c) c.Name = id)
    End Function

    <Fact>
    Public Sub NewWorkbookButtonAddsAWorkbook()
        Dim before = _fixture.App.Workbooks.Count
        FindControl("DBJM").PerformClick()
        Assert.Equal(before + 1, _fixture.App.Workbooks.Count)
    End Sub

    <Fact>
    Public Sub ViewToggleFlipsFormulaBarGridlinesAndHeadings()
        Dim book = _fixture.App.Workbooks.Add()
        Dim window = _fixture.App.ActiveWindow
        Dim formulaBar = _fixture.App.DisplayFormulaBar
        FindControl("OptionToggle").PerformClick()
        Assert.Equal(Not formulaBar, _fixture.App.DisplayFormulaBar)
        Assert.False(window.DisplayGridlines)
        Assert.False(window.DisplayHeadings)
        FindControl("OptionToggle").PerformClick()
        Assert.Equal(formulaBar, _fixture.App.DisplayFormulaBar)
        Assert.True(window.DisplayGridlines)
        book.Close(False)
    End Sub

    <Fact>
    Public Sub SheetTabToggleHidesTheWorkbookTabs()
        Dim book = _fixture.App.Workbooks.Add()
        FindControl("Mtab").PerformClick()
        Assert.False(_fixture.App.ActiveWindow.DisplayWorkbookTabs)
        book.Close(False)
    End Sub

    <Fact>
    Public Sub LeftmostWindowsButtonWithNoWorkbookOpenDoesNothing()
        For Each book In _fixture.App.Workbooks.Cast(Of Excel.Workbook)().ToList()
            book.Close(False)
        Next
        FindControl("ZZTDKJQY").PerformClick()
        Assert.Equal(0, _fixture.App.Workbooks.Count)
    End Sub

    <Fact>
    Public Sub IconButtonOpensTheIconWindow()
        ' Button17 (both 功能对照表 dispatchers send it to the icon window) opens RibbonIco, handing it
        ' the button's image; Ctrl is up.
        Dim before = Application.OpenForms.OfType(Of RibbonIco)().Count()
        Dim button = FindControl("Button17")
        button.PerformClick()
        Dim icons = Application.OpenForms.OfType(Of RibbonIco)().ToList()
        Assert.Equal(before + 1, icons.Count)
        Assert.Same(DirectCast(button, RibbonButton).Image, icons.Last().Tag)
        icons.Last().Close()
    End Sub
    <Fact>
    Public Sub ChineseUppercaseToLowercaseButtonOpensTheAmountWindow()
        ' 中文大写转小写 (csDX; the dispatcher names its handler Csdx_Click) opens ToolboxForm29; Ctrl is up.
        Dim book = _fixture.App.Workbooks.Add()
        Dim before = Application.OpenForms.OfType(Of ToolboxForm29)().Count()
        FindControl("csDX").PerformClick()
        Dim opened = Application.OpenForms.OfType(Of ToolboxForm29)().ToList()
        Assert.Equal(before + 1, opened.Count)
        opened.Last().Close()
        book.Close(False)
    End Sub
    <Fact>
    Public Sub TemplatePrintItemOpensTheTemplatePrintWindow()
        ' 表格套打, an item of the 统一录入 split button (the 8.3 dispatcher names its handler 表格套打_Click),
        ' opens ToolboxForm18, handing it the item's Tag; Ctrl is up.
        Dim ribbon = _fixture.Loaded.Ribbons.OfType(Of ExcelToolboxRibbon)().Single()
        Dim before = Application.OpenForms.OfType(Of ToolboxForm18)().Count()
        ribbon.SplitButtonTwo.Items.OfType(Of RibbonButton)().Single(Function(c) c.Name = "表格套打").PerformClick()
        Dim opened = Application.OpenForms.OfType(Of ToolboxForm18)().ToList()
        Assert.Equal(before + 1, opened.Count)
        opened.Last().Close()
    End Sub
    <Fact>
    Public Sub ExtractRowsAcrossSheetsButtonOpensTheRowsWindow()
        ' 跨表提取行 (the FeatureTableByName dispatcher names its handler ExtractRowsAcrossTables_Click) opens
        ' ExcelToolboxForm10; Ctrl is up.
        Dim before = Application.OpenForms.OfType(Of ExcelToolboxForm10)().Count()
        FindControl("跨表提取行").PerformClick()
        Dim opened = Application.OpenForms.OfType(Of ExcelToolboxForm10)().ToList()
        Assert.Equal(before + 1, opened.Count)
        opened.Last().Close()
    End Sub

    <Fact>
    Public Sub ButtonTenOpensTheMailSettingsWindow()
        ' ButtonTen (汇总版; the FeatureTableByMessages dispatcher sends it to ShowMailSetupAndSummary) opens MailSetup; Ctrl is up.
        Dim before = Application.OpenForms.OfType(Of MailSetup)().Count()
        FindControl("ButtonTen").PerformClick()
        Dim opened = Application.OpenForms.OfType(Of MailSetup)().ToList()
        Assert.Equal(before + 1, opened.Count)
        opened.Last().Close()
    End Sub

    <Fact>
    Public Sub RoundButtonShowsItsInstructionsAndRoundsTheSelection()
        ' 四舍五入 (SrButton) asks for the places in an input box whose prompt is its two lines of
        ' instructions (VB reads each doubled curly quote as one "); the box is answered 1 here.
        Dim book = _fixture.App.Workbooks.Add()
        Dim sheet = CType(book.ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Value = 1.2345
        sheet.Range("A1").Select()
        Dim prompt As String = Nothing
        Using answerer As New Timer With {.Interval = 50}
            AddHandler answerer.Tick,
                Sub()
                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Text = "四舍五入").ToList()
                        prompt = box.Controls.OfType(Of Label)().Single().Text
                        box.Controls.OfType(Of TextBox)().Single().Text = "1"
                        box.DialogResult = DialogResult.OK
                    Next
                End Sub
            answerer.Start()
            Assert.Equal({"转化成功！"}, DismissingMessages(Sub() FindControl("SrButton").PerformClick()))
        End Using
        Assert.Equal("以下生成是以单元格为单位计算的，如果小数位超过1位时会四舍五入，" & vbCrLf &
                     "如要求以数值计算时，应取消金额前面的等号““=””", prompt)
        Assert.Equal(1.2, CDbl(sheet.Range("A1").Value))
        book.Close(False)
    End Sub
End Class
