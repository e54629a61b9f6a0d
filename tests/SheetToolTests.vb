Imports EXCEL必备工具箱
Imports System.Windows.Forms

' The sheet tools: each form's job through the form's own handlers, on a workbook made in the test.
<Collection("AddIn")>
Public Class SheetToolTests
    ''' <summary>
    ''' The Excel instance comes from an AddInFixture shared by every class in the "AddIn"
    ''' collection, so xUnit runs these tests one at a time against one running Excel. Workbooks and
    ''' settings made here stay visible to later tests.
    ''' </summary>
    Private ReadOnly _fixture As AddInFixture

    Public Sub New(fixture As AddInFixture)
        _fixture = fixture
    End Sub

    ''' <summary>
    ''' Each call adds a new workbook and returns its active sheet, so no test sees another's cells
    ''' or shapes. The workbooks are left open.
    ''' </summary>
    Private Function NewSheet() As Excel.Worksheet
        Return CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
    End Function

    <Fact>
    Public Sub ShapeCellsFormSelectsTheCellsUnderTheShapesInsideTheSelection()
        Dim sheet = NewSheet()
        Dim a1 = sheet.Range("B2")
        ' The rectangle starts one point inside B2 and is twice B's width but only 5 points high.
        ' With equal column widths its right edge lands in D, so the cells under it are B2:D2.
        sheet.Shapes.AddShape(Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle, CSng(a1.Left) + 1, CSng(a1.Top) + 1, CSng(a1.Width) * 2, 5)
        Dim far = sheet.Range("H20")
        ' This shape lies outside the A1:E5 selection, so it must add nothing to the result.
        sheet.Shapes.AddShape(Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle, CSng(far.Left) + 1, CSng(far.Top) + 1, 5, 5)
        ' The selection bounds which shapes count. Only shapes inside it contribute their cells.
        sheet.Range("A1:E5").Select()

        Dim form As New ExcelToolboxForm20()
        form.Show()
        ' Button2 both selects the cells and closes the form, so the form is disposed once the
        ' click returns.
        form.Button2.PerformClick()
        Assert.True(form.IsDisposed)

        Assert.Equal("$B$2:$D$2", CType(_fixture.App.Selection, Excel.Range).Address)
    End Sub

    <Fact>
    Public Sub ShapeCellsFormOnASheetWithoutShapesStopsOnTheFirstOptionAndSelectsAllCellsOnTheSecond()
        Dim sheet = NewSheet()
        Dim form As New ExcelToolboxForm20()
        form.Show()
        ' With no shapes, the first option stops on a single message box. The form stays open so
        ' another option can be tried.
        Assert.Equal({"未选择工作表中包含内容的单元格"}, DismissingMessages(AddressOf form.Button1.PerformClick))
        Assert.False(form.IsDisposed)

        ' The second option ignores shapes and selects the whole sheet with no message. Here that
        ' is sheet.Cells, whose address covers every row and column.
        form.SecondSelectionRadio.Checked = True
        Assert.Empty(DismissingMessages(AddressOf form.Button1.PerformClick))
        Assert.True(form.IsDisposed)
        Assert.Equal(sheet.Cells.Address, CType(_fixture.App.Selection, Excel.Range).Address)
    End Sub

    <Fact>
    Public Sub PageSetupFormSetsMarginAndHeaderOnTheSheetsWhoseNamesContainTheText()
        ' Sheets A, B1 and B2 are made, but only the last two contain "B". That lets the name
        ' filter be checked against a sheet it must skip.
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
        ' The margin is typed in centimetres. 2.54 cm is one inch, which is 72 points, the unit
        ' TopMargin reports.
        form.vTOP.Text = "2.54"
        form.YMleft.Text = "head"
        form.Command1.PerformClick()

        Dim sheets = book.Worksheets.Cast(Of Excel.Worksheet)().ToList()
        ' Sheet A keeps an empty left header, while both sheets whose names contain "B" get
        ' "head".
        Assert.Equal({"", "head", "head"}, sheets.Select(Function(s) s.PageSetup.LeftHeader).ToArray())
        ' Sheet B2 is compared to three decimal places because the centimetre-to-point conversion
        ' may not land exactly on 72.
        Assert.Equal(72.0, sheets(2).PageSetup.TopMargin, 3)
        Assert.NotEqual(72.0, sheets(0).PageSetup.TopMargin)
    End Sub
    <Fact>
    Public Sub SheetSortFormOrdersTheSheetsByTheValueInTheGivenCell()
        Dim book = _fixture.App.Workbooks.Add()
        ' The sheets start as S10, S2, S1, the reverse of the expected result. That way a sort
        ' that did nothing would fail.
        CType(book.Worksheets(1), Excel.Worksheet).Name = "S10"
        For Each name In {"S2", "S1"}
            CType(book.Worksheets.Add(After:=book.Worksheets(book.Worksheets.Count)), Excel.Worksheet).Name = name
        Next
        ' Plain text order would put k1, k10, k2 and give S1, S10, S2. The expected S1, S2, S10
        ' shows the sort compares the digits as numbers.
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
        ' The form's list box must show the same new order as the workbook's tabs.
        Assert.Equal({"S1", "S2", "S10"}, form.List1.Items.Cast(Of String)().ToArray())
        form.Close()
    End Sub
    <Fact>
    Public Sub SheetSortFormMovesEachSheetOnceWhenTwoSheetsHoldTheSameValue()
        Dim book = BookWithSheets("S1", "S2", "S3")
        ' S1 and S3 share the key "b". Sorting must place S2 first and keep S1 before S3, with
        ' each sheet listed once and no error box.
        Dim keys = {"b", "a", "b"}
        For i = 1 To 3
            CType(book.Worksheets(i), Excel.Worksheet).Range("C3").Value = keys(i - 1)
        Next

        Dim form As New ExcelToolboxForm15()
        form.Show()
        form.Option1.Checked = True
        form.Text1.Text = "C3"
        Assert.Empty(DismissingMessages(Sub() form.Command1.PerformClick()))

        Assert.Equal({"S2", "S1", "S3"}, form.List1.Items.Cast(Of String)().ToArray())
        form.Close()
    End Sub
    <Fact>
    Public Sub SheetSortFormMovesTheChosenSheetToTheFront()
        Dim book = BookWithSheets("S1", "S2", "S3")
        Dim form As New ExcelToolboxForm15()
        form.Show()
        ' Option2 with Command1 fills the list with the sheets in their current order. Selecting
        ' index 2 (S3) and moving it west puts it first, and the others shift right.
        form.Option2.Checked = True
        form.Command1.PerformClick()
        form.List1.SelectedIndex = 2
        form.ButtonMoveWest.PerformClick()

        Assert.Equal({"S3", "S1", "S2"}, book.Worksheets.Cast(Of Excel.Worksheet)().Select(Function(s) s.Name).ToArray())
        Assert.Equal({"S3", "S1", "S2"}, form.List1.Items.Cast(Of String)().ToArray())
        form.Close()
    End Sub
    ''' <summary>
    ''' The first default sheet is renamed to names(0), and each later name is added after the
    ''' current last sheet. So the tab order matches the argument order.
    ''' </summary>
    Private Function BookWithSheets(ParamArray names As String()) As Excel.Workbook
        Dim book = _fixture.App.Workbooks.Add()
        CType(book.Worksheets(1), Excel.Worksheet).Name = names(0)
        For Each name In names.Skip(1)
            CType(book.Worksheets.Add(After:=book.Worksheets(book.Worksheets.Count)), Excel.Worksheet).Name = name
        Next
        Return book
    End Function

    ''' <summary>
    ''' Names come back in tab order, which is what the rename tests compare.
    ''' </summary>
    Private Shared Function SheetNames(book As Excel.Workbook) As String()
        Return book.Worksheets.Cast(Of Excel.Worksheet)().Select(Function(s) s.Name).ToArray()
    End Function

    <Fact>
    Public Sub SheetRenameFormPutsThePrefixBeforeEverySheetName()
        Dim book = BookWithSheets("A", "B", "C")
        Dim form As New ExcelToolboxForm12()
        form.Show()
        ' Tab 2 of SSTab1 is the prefix mode. The Czf text is put before every name.
        form.SSTab1.SelectedIndex = 2
        form.Czf.Text = "X_"
        form.Button1.PerformClick()
        form.Close()
        Assert.Equal({"X_A", "X_B", "X_C"}, SheetNames(book))
    End Sub

    <Fact>
    Public Sub SheetRenameFormReportsNamesCutToNothingAndRenamesOnlyTheSheetNumbered()
        ' Cutting three characters from the front leaves "Ab" and "Gh" empty. Those two are kept
        ' and reported in the non-empty return text, while "Cdef" becomes "f".
        Dim book = BookWithSheets("Ab", "Cdef", "Gh")
        Dim form As New ExcelToolboxForm12()
        form.Show()
        form.SSTab1.SelectedIndex = 3
        form.ColumnsUpDown.Value = 3
        Assert.NotEqual("", form.RenameSheets())
        Assert.Equal({"Ab", "f", "Gh"}, SheetNames(book))
        ' Setting StartRowUpDown checks Option4 by itself, so only sheet 3 is renamed. With one
        ' character cut, "Gh" becomes "h" and nothing is reported.
        form.StartRowUpDown.Value = 3
        Assert.True(form.Option4.Checked)
        form.ColumnsUpDown.Value = 1
        Assert.Equal("", form.RenameSheets())
        form.Close()
        Assert.Equal({"Ab", "f", "h"}, SheetNames(book))
    End Sub
    <Fact>
    Public Sub SheetRenameFormReplacesTheFindTextAsTypedSpacesIncluded()
        Dim book = BookWithSheets("a xb", "c")
        Dim form As New ExcelToolboxForm12()
        form.Show()
        form.SSTab1.SelectedIndex = 4
        ' The leading space is part of the find text. So " x" in "a xb" gives "ayb", while "c" has
        ' no match and is left unchanged without any report.
        form.FilterPatternBox.Text = " x"
        form.FilterTextBox.Text = "y"
        Assert.Equal("", form.RenameSheets())
        form.Close()
        Assert.Equal({"ayb", "c"}, SheetNames(book))
    End Sub
    <Fact>
    Public Sub SubsetSumFormOpensInTheFifthModeAndStopsOnAnEmptyTarget()
        Dim book = BookWithSheets("Data")
        Dim form As New ExcelToolboxForm23()
        form.Show()
        ' On opening, RadioButton5 is checked and KsTextBox is disabled. Checking RadioButton6
        ' enables JsTextBox.
        Assert.True(form.RadioButton5.Checked)
        Assert.False(form.KsTextBox.Enabled)
        form.RadioButton6.Checked = True
        Assert.True(form.JsTextBox.Enabled)
        ' With the target left empty, Command1 returns early. No result sheet is added, and the
        ' button stays visible.
        form.Command1.PerformClick()
        Assert.Equal(1, book.Worksheets.Count)
        Assert.True(form.Command1.Visible)
        form.Close()
    End Sub

    <Fact>
    Public Sub TableSplitButtonOpensTheSplitWindowWhoseTwoJobsStopAtTheRegistration()
        Dim ribbon = _fixture.Loaded.Ribbons.Single(Function(r) r.GetType().Name = "ExcelToolboxRibbon")
        Dim button = ribbon.Tabs.SelectMany(Function(t) t.Groups).SelectMany(Function(g) g.Items).OfType(Of Microsoft.Office.Tools.Ribbon.RibbonClickable)().Single(Function(c) c.Name = "PasteButton")
        Dim sheet = NewSheet()
        sheet.Range("A1:B1").Value = {"name", "dept"}
        sheet.Range("A2:B4").Value = New Object(,) {{"a", "x"}, {"b", "y"}, {"c", "x"}}
        ' The workbook count is taken before the loop so each job can be shown to add no workbook.
        Dim books = _fixture.App.Workbooks.Count
        ExcelTools.ExcelHelper.SourceFolder = ""
        ' The two jobs are Command1 on the first tab and QuickSplitButton on the second tab. Each
        ' runs in a freshly opened window from the ribbon's PasteButton.
        For Each run As Func(Of ExcelToolboxForm6, Button) In {Function(f As ExcelToolboxForm6) f.Command1, Function(f As ExcelToolboxForm6)
                                                                                         f.TabControl1.SelectedIndex = 1
                                                                                         Return f.QuickSplitButton
                                                                                     End Function}
            button.PerformClick()
            ' The ribbon click opens the window without returning it, so the newest
            ' ExcelToolboxForm6 in OpenForms is taken as the one just shown.
            Dim form = Application.OpenForms.OfType(Of ExcelToolboxForm6)().Last()
            Assert.True(ShowsRegistrationForm(Sub() run(form).PerformClick()))
            Assert.True(form.IsDisposed)
            Assert.Equal(books, _fixture.App.Workbooks.Count)
        Next
    End Sub

    <Fact>
    Public Sub SplitWindowKeepsTheDataStartBelowTheTitlesAndTheEndRowBelowTheStart()
        Using form As New ExcelToolboxForm6()
            form.Show()
            ' Raising DDbth2 to 3 pushes SplitCountUpDown to 4 and HeaderRowsUpDown to 5, each one
            ' above the value before it.
            form.DDbth2.Value = 3
            Assert.Equal({4D, 5D}, {form.SplitCountUpDown.Value, form.HeaderRowsUpDown.Value})
            ' DDbth1 at 6 lifts DDbth2 to 6 as well, so DDbth2 never sits below it.
            form.DDbth1.Value = 6
            Assert.Equal(6D, form.DDbth2.Value)
            ' QuickSecondUpDown at 4 checks KS_TopBT. At 5 it pushes CountUpDown to 6 and
            ' QuickColumnsUpDown to 7.
            form.QuickSecondUpDown.Value = 4
            Assert.True(form.KS_TopBT.Checked)
            form.QuickSecondUpDown.Value = 5
            Assert.Equal({6D, 7D}, {form.CountUpDown.Value, form.QuickColumnsUpDown.Value})
        End Using
    End Sub

    <Theory>
    <InlineData("提取指定行")>
    <InlineData("按关键字提取行")>
    Public Sub RowExtractionTurnsExcelsAlertsAndScreenBackOnWhenItEnds(extraction As String)
        ' Both row extractions turn Excel's alerts and screen updating off while they copy; here they
        ' stop at a hidden member name on the first sheet, and both must be on again afterwards.
        Dim sheet = NewSheet()
        sheet.Range("A1").Value = "north"
        ExcelTools.ExcelHelper.Keywords = {"", sheet.Name}
        Using form As New ExcelToolboxForm10()
            form.Option1.Checked = True
            form.txtRow.Text = "1:1"
            form.SourceTextBox.Text = "north"
            ' CallByName runs the extraction named in the test data on a form that is never shown.
            ' Its messages are closed and ignored, since only Excel's state afterwards is checked.
            DismissingMessages(Sub() CallByName(form, extraction, CallType.Method))
        End Using
        ' This is checked after the Using block has disposed the form, so the flags must already
        ' be back on when the method returns.
        Assert.True(_fixture.App.DisplayAlerts)
        Assert.True(_fixture.App.ScreenUpdating)
    End Sub

    <Fact>
    Public Sub FormulaHelperButtonOpensTheFormulaHelperWhichItsCancelButtonCloses()
        Dim ribbon = _fixture.Loaded.Ribbons.Single(Function(r) r.GetType().Name = "ExcelToolboxRibbon")
        Dim button = ribbon.Tabs.SelectMany(Function(t) t.Groups).SelectMany(Function(g) g.Items).OfType(Of Microsoft.Office.Tools.Ribbon.RibbonClickable)().Single(Function(c) c.Name = "公式助手")
        button.PerformClick()
        Dim form = Application.OpenForms.OfType(Of ExcelToolboxForm9)().Last()
        ' The form must contain the 其他 tab page, which is checked by reference to the page field
        ' itself.
        Assert.True(form.TabControl1.TabPages.Contains(form.其他))
        ' CommitButton acts as the cancel button here. The form is disposed by the time the click
        ' returns.
        form.CommitButton.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub HighlightRuleIsAddedToEachSheetInAnExcelColourUpdatedAndRemovedWhenTheBorderSettingIsCleared()
        Dim sheet = NewSheet()
        ' The first of the rule's own formulas, a border setting and no fill colour (the fixed one).
        ExcelTools.ExcelHelper.WriteSetting(StringTable.GetString(35612), StringTable.GetString(35634))
        ExcelTools.ExcelHelper.WriteSetting(StringTable.GetString(35676), "1")
        Try
            ExcelSelectionHighlighter.SelectionHighlighter.ApplyHighlightRules()
            ' A second run updates the rule it finds instead of adding another.
            ExcelSelectionHighlighter.SelectionHighlighter.ApplyHighlightRules()
            Assert.Equal(1, sheet.Cells.FormatConditions.Count)
            Dim rule = CType(sheet.Cells.FormatConditions(1), Excel.FormatCondition)
            Assert.Equal(StringTable.GetString(35436), rule.Formula1)
            ' The fill is checked as Excel's packed colour number, since no fill colour was set.
            Assert.Equal(15853276.0, CDbl(rule.Interior.Color))
            ' VB's RGB packs red + green×256 + blue×65536. So RGB(255, 153, 153) is 255 + 39168 +
            ' 10027008 = 10066431, the value Borders.Color reports.
            Assert.Equal(CDbl(RGB(255, 153, 153)), CDbl(rule.Borders.Color))
        Finally
            ' Both settings are cleared in Finally, even after a failed assertion, so later tests
            ' in the shared Excel see no rule settings. The third run then removes the rule.
            ExcelTools.ExcelHelper.WriteSetting(StringTable.GetString(35676), "")
            ExcelTools.ExcelHelper.WriteSetting(StringTable.GetString(35612), "")
            ExcelSelectionHighlighter.SelectionHighlighter.ApplyHighlightRules()
        End Try
        ' Once the border setting is empty, the rule is gone from the sheet.
        Assert.Equal(0, sheet.Cells.FormatConditions.Count)
    End Sub
End Class
