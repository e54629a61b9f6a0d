' ExcelToolboxForm11 and the forms it opens, on a workbook made in the test.
<Collection("AddIn")>
Public Class ExcelToolboxForm11Tests
    ''' <summary>
    ''' Every test here adds a fresh workbook to the shared application, so the cells it checks hold
    ''' only what the test wrote.
    ''' </summary>
    Private ReadOnly _fixture As AddInFixture

    ''' <summary>
    ''' xUnit supplies the one AddInFixture shared by the "AddIn" collection.
    ''' </summary>
    Public Sub New(fixture As AddInFixture)
        _fixture = fixture
    End Sub

    <Fact>
    Public Sub CommentSizeUndoButtonBringsBackTheCellsOfTheLastChange()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Value = 12
        sheet.Range("A2").Formula = "=A1*2"
        ' BackupRange snapshots A1:A2, the value 12 and the formula =A1*2, before they change.
        ' RecordOperation then closes the record, so Button1 has exactly one change to undo.
        ExcelTools.ExcelHelper.UndoRecord.BackupRange(sheet.Range("A1:A2"), 0)
        sheet.Range("A1").Value = "x"
        sheet.Range("A2").Value = ""
        ExcelTools.ExcelHelper.UndoRecord.RecordOperation("test")

        Using form As New EXCEL必备工具箱.CommentSizeForm
            form.Show()
            form.Button1.PerformClick()
            Assert.Equal("12", CStr(sheet.Range("A1").Value))
            Assert.Equal("=A1*2", CStr(sheet.Range("A2").Formula))
            ' Nothing left to undo: a second click changes nothing.
            sheet.Range("A1").Value = "y"
            ' The one recorded change was already undone, so this click must leave the new "y" in
            ' place.
            form.Button1.PerformClick()
            Assert.Equal("y", CStr(sheet.Range("A1").Value))
        End Using
    End Sub

    <Fact>
    Public Sub BlankRowsFormDeletesTheEmptyRowsOfTheSelection()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Value = "a"
        sheet.Range("A3").Value = "b"
        sheet.Range("B5").Value = "c"
        sheet.Range("A1:B5").Select()

        ' The form is not disposed afterwards. Its command finishes with exactly one message,
        ' which the test only counts.
        Dim form As New EXCEL必备工具箱.ToolboxForm20
        form.Show()
        form.FW1.Checked = True
        form.Option1.Checked = True
        Dim seen = DismissingMessages(Sub() form.Command1.PerformClick())
        Assert.Single(seen)

        ' Rows 2 and 4 of A1:B5 are empty and are deleted. Row 3 ("b") moves up to row 2 and row 5
        ' ("c") moves up to row 3, leaving A3 empty.
        Assert.Equal({"a", "b", Nothing}, {CStr(sheet.Range("A1").Value), CStr(sheet.Range("A2").Value), CStr(sheet.Range("A3").Value)})
        Assert.Equal("c", CStr(sheet.Range("B3").Value))
    End Sub

    <Fact>
    Public Sub DeleteContentDialogCutsCharactersAtAFixedPositionOfTheSheetsTexts()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Value = "abcdef"
        sheet.Range("A2").Value = "xyz"
        sheet.Range("A3").Formula = "=A1"

        Dim form As New EXCEL必备工具箱.DeleteContentDialog
        form.Show()
        form.FW2.Checked = True
        form.oBefore.Checked = True
        ' Two characters are cut starting at position 2. For example, "abcdef" loses "bc" to give
        ' "adef", and "xyz" loses "yz" to give "x".
        form.nPosition.Value = 2
        form.nSCcount.Value = 2
        form.oPosition.Checked = True
        form.Command1.PerformClick()

        ' The formula in A3 is left as a formula; only text constants are cut.
        Assert.Equal({"adef", "x", "=A1"}, {CStr(sheet.Range("A1").Value), CStr(sheet.Range("A2").Value), CStr(sheet.Range("A3").Formula)})
    End Sub

    <Fact>
    Public Sub DeleteContentDialogAsksForTheSeparatorAndChangesNothingWithoutIt()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Value = "ab-cd"

        Dim form As New EXCEL必备工具箱.DeleteContentDialog
        form.Show()
        form.FW2.Checked = True
        form.oDJF.Checked = True
        ' An empty separator stops the run with one message. The cell is unchanged and the form
        ' stays open for another try.
        form.tDJF.Text = ""
        Dim seen = DismissingMessages(Sub() form.Command1.PerformClick())

        Assert.Single(seen)
        Assert.Equal("ab-cd", CStr(sheet.Range("A1").Value))
        Assert.False(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub HyperlinkBuilderLinksEachSelectedCellToTheAddressBesideIt()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Value = "Site"
        sheet.Range("B1").Value = "www.example.com"
        sheet.Range("A2").Value = "Place"
        sheet.Range("B2").Value = "Sheet1!C3"
        ' Only column A is selected. Each cell is linked to the address in the cell to its right,
        ' and the cell's own text stays as the link's display.
        sheet.Range("A1:A2").Select()

        Dim form As New EXCEL必备工具箱.HyperlinkBuilderForm
        form.Show()
        form.RadioButton1.Checked = True
        Dim seen = DismissingMessages(Sub() form.Button3.PerformClick())

        Assert.Single(seen)
        Assert.Equal("http://www.example.com", sheet.Range("A1").Hyperlinks(1).Address)
        Assert.Equal("Sheet1!C3", sheet.Range("A2").Hyperlinks(1).SubAddress)
        Assert.Equal("Site", CStr(sheet.Range("A1").Value))
    End Sub

    <Fact>
    Public Sub MaskFormHidesTheGivenSpanOfEachTextOfTheSheet()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Value = "123456"
        sheet.Range("A2").Value = "abc"

        Dim form As New EXCEL必备工具箱.ExcelToolboxForm21
        form.Show()
        form.FwOption2.Checked = True
        form.Spin31.Value = 2
        form.Spin32.Value = 4
        ' YOption3 is already ticked when the form opens, so the test only checks it.
        Assert.True(form.YOption3.Checked)
        form.Command1.PerformClick()

        ' Positions 2 to 4 are masked. "123456" becomes "1***56", and the span is cut short at the
        ' end of "abc", so only two characters are masked: "a**".
        Assert.Equal({"1***56", "a**"}, {CStr(sheet.Range("A1").Value), CStr(sheet.Range("A2").Value)})
    End Sub

    <Fact>
    Public Sub MaskFormRefusesASpanThatEndsBeforeItStarts()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Value = "123456"

        Dim form As New EXCEL必备工具箱.ExcelToolboxForm21
        form.Show()
        form.FwOption2.Checked = True
        form.Spin32.Value = 2
        ' Start 4 with end 2 is a reversed span. The click answers with one message and changes
        ' nothing.
        form.Spin31.Value = 4
        Dim seen = DismissingMessages(Sub() form.Command1.PerformClick())

        Assert.Single(seen)
        Assert.Equal("123456", CStr(sheet.Range("A1").Value))
    End Sub

    <Fact>
    Public Sub ReferenceStyleDialogMakesTheSheetsFormulasAbsolute()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("C1").Formula = "=A1+B2"
        sheet.Range("C2").Formula = "=SUM(A1:A3)"
        sheet.Range("C3").Value = 5

        Dim form As New EXCEL必备工具箱.OptionsDialog
        form.Show()
        form.FW2.Checked = True
        form.FS1.Checked = True
        Dim seen = DismissingMessages(Sub() form.Command1.PerformClick())

        Assert.Single(seen)
        ' Every relative reference gains $ on both its row and its column. The constant 5 reads
        ' back unchanged through Formula.
        Assert.Equal({"=$A$1+$B$2", "=SUM($A$1:$A$3)", "5"}, {CStr(sheet.Range("C1").Formula), CStr(sheet.Range("C2").Formula), CStr(sheet.Range("C3").Formula)})
    End Sub

    <Fact>
    Public Sub FillOptionsFormPutsTheTextInFrontOfTheCellsOfEverySheet()
        Dim book = _fixture.App.Workbooks.Add()
        Dim first = CType(book.Worksheets(1), Excel.Worksheet)
        ' The second sheet is added after the first, so the run must reach a sheet other than the
        ' active one.
        Dim second = CType(book.Worksheets.Add(After:=first), Excel.Worksheet)
        first.Range("A1").Value = "ab"
        second.Range("B2").Value = "cd"

        Dim form As New EXCEL必备工具箱.FillOptionsForm
        form.Show()
        form.FillModeThree.Checked = True
        form.Oformula.Checked = True
        form.OnlyFormula.Checked = False
        form.Text1.Text = "X-"
        form.FirstNumeric.Value = 1
        ' QmCheck is ticked by default. With FirstNumeric at 1, the text "X-" goes in front of the
        ' existing text.
        Assert.True(form.QmCheck.Checked)
        Dim seen = DismissingMessages(Sub() form.Command1.PerformClick())

        Assert.Single(seen)
        Assert.Equal({"X-ab", "X-cd"}, {CStr(first.Range("A1").Value), CStr(second.Range("B2").Value)})
        ' A2 is still empty, so only cells that already hold something get the text.
        Assert.Null(first.Range("A2").Value)
    End Sub

    <Fact>
    Public Sub FillOptionsFormAsksForATextAndChangesNothingWithoutOne()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Value = "ab"

        Dim form As New EXCEL必备工具箱.FillOptionsForm
        form.Show()
        form.FillModeThree.Checked = True
        form.QmCheck.Checked = True
        form.Text1.Text = ""
        ' An empty text stops the run with one message before any cell is touched.
        Dim seen = DismissingMessages(Sub() form.Command1.PerformClick())

        Assert.Single(seen)
        Assert.Equal("ab", CStr(sheet.Range("A1").Value))
    End Sub

    ''' <summary>ExcelToolboxForm11 made as its opener makes it, with the given scope and keep-open ticked.</summary>
    Private Shared Function Form11(scope As String) As EXCEL必备工具箱.ExcelToolboxForm11
        ' The form is shown and its keep-open box ticked, so it stays around after a command runs.
        ' Each caller closes it itself.
        Dim form As New EXCEL必备工具箱.ExcelToolboxForm11
        form.Show()
        form.chk_PLnotClosing.Checked = True
        ' Any scope other than "selection" or "sheet", such as "book", picks the workbook.
        Select Case scope
            Case "selection" : form.SelectionRadio.Checked = True
            Case "sheet" : form.ActiveSheetRadio.Checked = True
            Case Else : form.WorkbookRadio.Checked = True
        End Select
        Return form
    End Function

    <Fact>
    Public Sub Form11DeletesTheHiddenRowsAndColumnsOfTheSelection()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Value = "a"
        sheet.Range("A2").Value = "hidden"
        sheet.Range("A3").Value = "b"
        sheet.Range("C1").Value = "c"
        sheet.Rows(2).Hidden = True
        ' Row 2 and column B are hidden inside the selection A1:C3.
        sheet.Columns(2).Hidden = True
        sheet.Range("A1:C3").Select()

        Dim form = Form11("selection")
        form.TabControl1.SelectedTab = form.删除
        DismissingMessages(Sub() form.Command81.PerformClick())

        ' After the hidden row and column are deleted, "b" moves from A3 to A2 and "c" moves from
        ' C1 to B1.
        Assert.Equal({"a", "b"}, {CStr(sheet.Range("A1").Value), CStr(sheet.Range("A2").Value)})
        Assert.Equal("c", CStr(sheet.Range("B1").Value))
        form.Close()
    End Sub

    <Fact>
    Public Sub Form11FillsEachBlankOfTheSheetFromTheCellBelow()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Value = "x"
        sheet.Range("A4").Value = "y"
        sheet.Range("B1").Value = "z"

        Dim form = Form11("sheet")
        form.TabControl1.SelectedTab = form.其他
        ' The first question is left unanswered, which picks the second way: from below.
        DismissingMessages(Sub() form.Command101.PerformClick())

        ' A2 and A3 are blank between "x" and "y". Filling from below gives both of them "y".
        Assert.Equal({"x", "y", "y", "y"}, {1, 2, 3, 4}.Select(Function(r) CStr(sheet.Cells(r, 1).Value)).ToArray())
        form.Close()
    End Sub

    <Fact>
    Public Sub Form11RemovesTheHyperlinksOfEverySheet()
        Dim book = _fixture.App.Workbooks.Add()
        Dim sheet = CType(book.ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Value = "site"
        sheet.Hyperlinks.Add(sheet.Range("A1"), "http://localhost/a")
        ' A2 holds a link but no value. The count of 0 shows that links on empty cells go too.
        sheet.Hyperlinks.Add(sheet.Range("A2"), "http://localhost/b")

        Dim form = Form11("book")
        form.TabControl1.SelectedTab = form.超链接
        DismissingMessages(Sub() form.Command103.PerformClick())

        Assert.Equal(0, sheet.Hyperlinks.Count)
        ' Removing the links keeps the cell's text.
        Assert.Equal("site", CStr(sheet.Range("A1").Value))
        form.Close()
    End Sub

    <Fact>
    Public Sub Form11SelectsTheCellsThatHoldHyperlinks()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("B2").Value = "a"
        sheet.Range("C4").Value = "b"
        sheet.Hyperlinks.Add(sheet.Range("B2"), "http://localhost/a")
        sheet.Hyperlinks.Add(sheet.Range("C4"), "http://localhost/b")

        Dim form = Form11("sheet")
        form.TabControl1.SelectedTab = form.超链接
        Dim seen = DismissingMessages(Sub() form.Button1.PerformClick())

        Assert.Single(seen)
        ' Both linked cells end up in one selection, listed in the order B2, C4. The run also
        ' shows exactly one message.
        Assert.Equal("$B$2,$C$4", CType(_fixture.App.Selection, Excel.Range).Address)
        form.Close()
    End Sub

    <Fact>
    Public Sub FindAndMarkFormOpensOnTheStoredScopeAndStoresANewOne()
        ' The setting key comes from string resource 115696. Writing "2" first shows that the
        ' form's FW box opens on the stored index.
        Dim key = ResourceLoader.StringResources.GetString(115696)
        ExcelTools.ExcelHelper.WriteSetting(key, "2")
        Using form As New EXCEL必备工具箱.ExcelToolboxForm8
            form.Show()
            Assert.Equal(2, form.FW.SelectedIndex)
            form.FW.SelectedIndex = 1
        End Using
        ' By the time the form is disposed, the new index 1 has been written back under the same
        ' key.
        Assert.Equal("1", ExcelTools.ExcelHelper.ReadSetting(key))
    End Sub

    <Fact>
    Public Sub LocateFormSelectsTheRowsHoldingEveryTerm()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Value = "apple" : sheet.Range("B1").Value = "red"
        sheet.Range("A2").Value = "apple" : sheet.Range("B2").Value = "green"
        sheet.Range("A3").Value = "pear" : sheet.Range("C3").Value = "red apple"

        Using form As New EXCEL必备工具箱.ExcelToolboxForm19
            form.Show()
            ' Tab 4 holds the box for the search terms.
            form.TabControl1.SelectedIndex = 4
            form.DTJ_cxTXT.Text = "apple red"
            ' A row is selected only when it holds every space-separated term. Row 2 has "apple"
            ' but not "red", so it is left out.
            form.Command1.PerformClick()
            ' Rows 3 and 1 (Find starts after the first cell, so row 1's hit comes last).
            Assert.Equal("$3:$3,$1:$1", CType(_fixture.App.Selection, Excel.Range).Address)

            ' No terms: a message, and the selection stays.
            form.DTJ_cxTXT.Text = "  "
            ' A text of spaces alone counts as no terms.
            Assert.Single(DismissingMessages(Sub() form.Command1.PerformClick()))
            Assert.Equal("$3:$3,$1:$1", CType(_fixture.App.Selection, Excel.Range).Address)
        End Using
    End Sub

    <Fact>
    Public Sub CommentsTabLinkOpensTheLocateForm()
        Dim form As New EXCEL必备工具箱.ExcelToolboxForm11
        form.Show()
        ' The handler is called directly, with an event argument that carries no link.
        Run(form, "HelpLinkClicked", form.LinkLabel1, New System.Windows.Forms.LinkLabelLinkClickedEventArgs(Nothing))
        Dim opened = System.Windows.Forms.Application.OpenForms.OfType(Of EXCEL必备工具箱.ExcelToolboxForm19)().ToList()
        Assert.Single(opened)
        ' Following the link opens exactly one locate form, ExcelToolboxForm19, and disposes the
        ' form it came from.
        Assert.True(form.IsDisposed)
        opened(0).Close()
    End Sub

    <Fact>
    Public Sub ExternalLinksFormTurnsFormulasOnOtherWorkbooksIntoValues()
        Dim book = _fixture.App.Workbooks.Add()
        Dim sheet = CType(book.ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Formula = "='[Other.xlsx]Sheet1'!A1"
        sheet.Range("A2").Formula = "=A1"

        Dim form As New EXCEL必备工具箱.ExternalLinksForm
        form.Show()
        Dim seen = DismissingMessages(Sub() form.Button4.PerformClick())
        ' The formula reading another workbook is replaced by its value, so Formula reads back
        ' empty. The in-book reference in A2 keeps its formula.
        Assert.Equal("", CStr(sheet.Range("A1").Formula))
        Assert.Equal("=A1", CStr(sheet.Range("A2").Formula))
        ' DismissingMessages returns the message texts in the order shown, and the last one is the
        ' completion text.
        Assert.Equal("转换完毕！", seen.Last())

        ' No link left: it says so and changes nothing.
        form = New EXCEL必备工具箱.ExternalLinksForm
        form.Show()
        Assert.Equal({"未检测到外部链接！"}, DismissingMessages(Sub() form.Button4.PerformClick()).ToArray())
        form.Close()
    End Sub

    <Fact>
    Public Sub PictureCommentsStopAtTheRegistrationForm()
        ' A fresh workbook is added so that the form has a sheet to work on when it opens.
        _fixture.App.Workbooks.Add()
        Using form As New EXCEL必备工具箱.PLpicComment
            form.Show()
            ' The command must stop at the registration form; ShowsRegistrationForm reports
            ' whether that form appeared.
            Assert.True(ShowsRegistrationForm(Sub() form.Command1.PerformClick()))
        End Using
    End Sub
End Class
