Imports EXCEL必备工具箱

' The data tools: each form's job, run through the form's own handlers on a workbook made here.
<Collection("AddIn")>
Public Class DataToolTests
    ''' <summary>
    ''' One application and its loaded add-in serve every test in the "AddIn" collection, so each
    ''' test that needs a clean state adds its own workbook rather than reusing sheets another test
    ''' left behind.
    ''' </summary>
    Private ReadOnly _fixture As AddInFixture

    ''' <summary>
    ''' xUnit passes in the collection's single AddInFixture instance.
    ''' </summary>
    Public Sub New(fixture As AddInFixture)
        _fixture = fixture
    End Sub

    <Fact>
    Public Sub ControlsSampleHoldsOneControlOfEachKindAndTheirTexts()
        Using form As New ExcelToolForm()
            ' The handler is called with the form itself as sender. It writes its sample onto
            ' whatever sheet is active in the shared application, which is why the asserts below
            ' read ActiveSheet and not a new workbook.
            Run(form, "Button4_Click", form, EventArgs.Empty)
        End Using
        Dim sheet = CType(_fixture.App.ActiveSheet, Excel.Worksheet)
        Assert.Equal(1, CInt(sheet.Labels().Count))
        Dim oles = CType(sheet.OLEObjects(), Excel.OLEObjects)
        ' The three OLE controls are expected in the order check box, text box, combo box, so
        ' Item(2) below is the text box.
        Assert.Equal({"Forms.CheckBox.1", "Forms.TextBox.1", "Forms.ComboBox.1"}, Enumerable.Range(1, 3).Select(Function(i) CType(oles.Item(i), Excel.OLEObject).progID).ToArray())
        Assert.Equal("这是文本框", CStr(CType(oles.Item(2), Excel.OLEObject).Object.Text))
        ' Cells(5, 4) is D5: the combo box's text is also written into that cell.
        Assert.Equal("这是组合框", CStr(sheet.Cells(5, 4).Value))
    End Sub

    <Fact>
    Public Sub ControlsConversionThatFailsGivesBackTheDisplayAndTheForm()
        ' An empty combo box answers Null for its value, which no cell text can be made of.
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        ' Setting DBNull makes the conversion fail. The asserts after the click check that the
        ' failure path still turns screen updating back on, re-enables Button1 and GroupBox1, and
        ' hides the progress bar.
        CType(sheet.OLEObjects().Add(ClassType:="Forms.ComboBox.1", Left:=10, Top:=20), Excel.OLEObject).Object.Value = DBNull.Value
        Using form As New ExcelToolForm()
            form.Show()
            form.HtmlTextBox.Checked = True
            ' The conversion may raise message boxes, so the click runs inside DismissingMessages,
            ' which closes each one as it appears.
            DismissingMessages(Sub() Run(form, "Button1_Click", form.Button1, EventArgs.Empty))
            Assert.True(_fixture.App.ScreenUpdating)
            Assert.True(form.Button1.Enabled AndAlso form.GroupBox1.Enabled)
            Assert.False(form.ProgressBar1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ControlsFormClosesByItsCloseButtonAndStaysOpenForTheOther()
        Using form As New ExcelToolForm()
            form.Show()
            ' The ampersand makes C the access key of Button2's caption. Clicking Button3 must
            ' leave the form open, and only Button2 disposes it.
            Assert.Equal("关闭(&C)", form.Button2.Text)
            DismissingMessages(Sub() form.Button3.PerformClick())
            Assert.False(form.IsDisposed)
            DismissingMessages(Sub() form.Button2.PerformClick())
            Assert.True(form.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub NumbersToTextOnTheUsedRangeMarksNumbersAndLeavesText()
        ' The new workbook's used range is A1:B2, holding a number, a text and a number.
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Value = 12
        sheet.Range("A2").Value = "abc"
        sheet.Range("B1").Value = 3.5
        Using form As New ConverterForm()
            form.FW2.Checked = True
            ' FW2 is ticked before the call so that the conversion covers the used range.
            Run(form, "ConvertSelection", False)
        End Using
        Dim marker = CStr(ExcelTools.ExcelHelper.GetResourceString(19512))
        Assert.Equal(marker & "12", CStr(sheet.Range("A1").Value))
        Assert.Equal(marker & "3.5", CStr(sheet.Range("B1").Value))
        Assert.Equal("abc", CStr(sheet.Range("A2").Value))
        ' Besides gaining the marker prefix, a converted number cell gets the text number format
        ' "@".
        Assert.Equal("@", CStr(sheet.Range("A1").NumberFormatLocal))
    End Sub

    <Fact>
    Public Sub VisibleOnlyConversionOfASheetWithNoVisibleCellsSaysSoAndTheWorkbookRunPassesItOver()
        ' The used range of the first sheet is all hidden, so it has no visible cells.
        Dim data = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        data.Range("A1").Value = 12
        ' The first argument of Worksheets.Add is Before, so the new sheet goes ahead of data and
        ' becomes the workbook's first sheet.
        Dim hidden = CType(_fixture.App.Worksheets.Add(data), Excel.Worksheet)
        hidden.Range("A1:B2").Value = 5
        ' Rows 1 and 2 are hidden, so no cell of the used range A1:B2 is visible.
        hidden.Range("A1:A2").EntireRow.Hidden = True
        hidden.Activate()
        Using form As New ConverterForm()
            form.CheckBox1.Checked = True
            form.FW2.Checked = True
            ' With CheckBox1 and FW2 ticked, a run on the hidden sheet alone ends with exactly one
            ' message: resource string 40418.
            Assert.Equal({CStr(ExcelTools.ExcelHelper.GetResourceString(40418))}, DismissingMessages(Sub() Run(form, "ConvertSelection", False)))
            form.FW3.Checked = True
            ' With FW3 ticked, the same run goes over the whole workbook. It passes the hidden
            ' sheet by and still converts data!A1, as the last assert shows.
            DismissingMessages(Sub() Run(form, "ConvertSelection", False))
            form.CheckBox1.Checked = False
        End Using
        Assert.Equal(CStr(ExcelTools.ExcelHelper.GetResourceString(19512)) & "12", CStr(data.Range("A1").Value))
    End Sub

    <Fact>
    Public Sub ConditionFilterListsTheSheetsColumnsAndKeepsItsConditionsPerSheet()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Value = "name"
        sheet.Range("C1").Value = "amount"
        sheet.Range("B2").Value = "north"
        sheet.Range("B2").Select()
        Using form As New ConditionFilterForm()
            Run(form, "ExportDocumentProperties", form, EventArgs.Empty)
            ' The column list runs from A to C because the used range ends at C1. The selected
            ' cell B2 sets both the preset column and its value.
            Assert.Equal({"A", "B", "C"}, form.cCOL1.Items.Cast(Of String)().ToArray())
            Assert.Equal("B", form.cCOL1.Text)
            Assert.Equal("north", form.valueBox1.Text)
            form.valueBox1.Text = "south"
            form.cCOL1.Text = "C"
            ' ApplyFilter stores the column and value for this sheet. The second form, opened on
            ' the same sheet, reads back C and south, not the values the selection suggests.
            Run(form, "ApplyFilter")
        End Using
        Using form As New ConditionFilterForm()
            Run(form, "ExportDocumentProperties", form, EventArgs.Empty)
            Assert.Equal("C", form.cCOL1.Text)
            Assert.Equal("south", form.valueBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RowFetchToolOpensOnTheTabItSavedLast()
        Using first As New ToolboxForm()
            first.Show()
            ' The tab index is set on a shown form and then disposed. The next ToolboxForm opening
            ' at index 1 proves the choice was saved on the way out.
            first.TabControl1.SelectedIndex = 1
        End Using
        Using tool As New ToolboxForm()
            tool.Show()
            Assert.Equal(1, tool.TabControl1.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub MultiWorkbookFindStopsAtTheRegistrationFormWhileUnregistered()
        ' The licence gate stays in force: with no registration the find closes the window, shows
        ' the registration form (closed here as it opens) and writes no report sheet.
        Dim book = _fixture.App.Workbooks.Add()
        ' The sheet count is taken before the click, so the last assert shows no report sheet was
        ' added.
        Dim sheets = book.Worksheets.Count
        Dim tool As New ExcelToolForm2()
        tool.Show()
        tool.TabControl1.SelectedTab = tool.TabPage2
        tool.DuoFilePath.Text = IO.Path.GetTempPath()
        ' ShowsRegistrationForm reports whether the registration form appeared during the click.
        Assert.True(ShowsRegistrationForm(AddressOf tool.DUO_CZbutton.PerformClick))
        Assert.True(tool.IsDisposed)
        Assert.Equal(sheets, book.Worksheets.Count)
    End Sub

    <Fact>
    Public Sub FindReplaceListIsKeptAndReadBackOnTheNextOpening()
        ' 导出 keeps the complete find|replace pairs; the next window reads them back when it loads.
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "part10-grid")
        IO.Directory.CreateDirectory(folder)
        Dim appData = Environment.GetEnvironmentVariable("APPDATA")
        ' APPDATA is pointed at a temp folder, so the exported list is written and read there. The
        ' old value is put back at the end.
        Environment.SetEnvironmentVariable("APPDATA", folder)
        Using form As New ExcelToolForm2()
            form.DataGridView1.Rows.Add("north", "south")
            ' This row has a find text but no replace text. The assert below shows it is dropped
            ' on export.
            form.DataGridView1.Rows.Add("only-find", Nothing)
            form.DataGridView1.Rows.Add("east", "west")
            form.导出ToolStripMenuItem.PerformClick()
        End Using
        Using form As New ExcelToolForm2()
            form.Show()
            ' The grid's blank new-entry row is skipped so that only loaded rows are compared.
            Dim pairs = form.DataGridView1.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value & "|" & r.Cells(1).Value).ToArray()
            Assert.Equal({"north|south", "east|west"}, pairs)
        End Using
        Environment.SetEnvironmentVariable("APPDATA", appData)
    End Sub
    <Fact>
    Public Sub RowsToColumnsSamplePicksTheFirstCellsValueAndKeepsItOnCancel()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("C4").Value = "标题"
        sheet.Range("D4").Value = "日期"
        Using form As New ExcelToolForm4()
            ' The queued range becomes the next InputBox answer. Its first cell, C4, supplies the
            ' text.
            _fixture.App.InputBoxAnswers.Enqueue(sheet.Range("C4:D5"))
            Run(form, "Button5_Click", form.Button5, EventArgs.Empty)
            Assert.Equal("标题", form.SheetValueBox.Text)
            ' Cancel (InputBox answers False) keeps the earlier pick.
            _fixture.App.InputBoxAnswers.Enqueue(False)
            Run(form, "Button5_Click", form.Button5, EventArgs.Empty)
            Assert.Equal("标题", form.SheetValueBox.Text)
        End Using
    End Sub
    <Fact>
    Public Sub SummaryAndHeaderFixOptionsSwitchWhatTheirRunsOffer()
        Using form As New DBHZ()
            ' Czml starts disabled. It becomes enabled only once both Option2 and cWJJ are ticked,
            ' and choosing Option1 disables GroupBox6 again.
            Assert.False(form.Czml.Enabled)
            form.Option2.Checked = True
            Assert.True(form.GroupBox6.Enabled)
            form.cWJJ.Checked = True
            Assert.True(form.Czml.Enabled)
            form.Option1.Checked = True
            Assert.False(form.GroupBox6.Enabled)
        End Using
        Using form As New DDBT_1()
            ' Ticking and unticking Check1 switches Command1's caption between the two texts.
            form.Check1.CheckState = Windows.Forms.CheckState.Checked
            Assert.Equal("請指出同步點擊範圍", form.Command1.Text)
            form.Check1.CheckState = Windows.Forms.CheckState.Unchecked
            Assert.Equal("更正表頭欄寬", form.Command1.Text)
        End Using
    End Sub
End Class
