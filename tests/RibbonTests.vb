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
        ' 跨表提取行 (the .8 dispatcher names its handler ExtractRowsAcrossTables_Click) opens
        ' ExcelToolboxForm10; Ctrl is up.
        Dim before = Application.OpenForms.OfType(Of ExcelToolboxForm10)().Count()
        FindControl("跨表提取行").PerformClick()
        Dim opened = Application.OpenForms.OfType(Of ExcelToolboxForm10)().ToList()
        Assert.Equal(before + 1, opened.Count)
        opened.Last().Close()
    End Sub
End Class
