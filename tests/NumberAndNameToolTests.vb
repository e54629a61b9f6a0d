Imports EXCEL必备工具箱

' The number, date, name and table-print tools: each form's job through the form's own handlers, on a workbook made in the test.
<Collection("AddIn")>
Public Class NumberAndNameToolTests
    Private ReadOnly _fixture As AddInFixture

    Public Sub New(fixture As AddInFixture)
        _fixture = fixture
    End Sub

    <Fact>
    Public Sub UnitFormConvertsTheSheetsNumbersToTenThousandsAndLeavesFormulas()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Value = 123456789
        sheet.Range("A2").Value = 250000
        sheet.Range("A3").Formula = "=A2"
        sheet.Range("B1").Value = "text"
        Using form As New ToolboxForm25()
            form.Combo1.SelectedIndex = 0
            Run(form, "ApplyNumberFormatClick", form.Command1, EventArgs.Empty)
        End Using
        Assert.Equal(12345.6789, CDbl(sheet.Range("A1").Value), 6)
        Assert.Equal(25.0, CDbl(sheet.Range("A2").Value))
        Assert.Equal("=A2", CStr(sheet.Range("A3").Formula))
        Assert.Equal("text", CStr(sheet.Range("B1").Value))
    End Sub

    ' Written to the right of each number, a result is not converted again when the selection also
    ' holds the cell it was written to.
    <Fact>
    Public Sub UnitFormWritingToTheRightSkipsTheCellsItWrote()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Value = 10000
        sheet.Range("B1").Value = 20000
        sheet.Range("A1:B1").Select()
        Using form As New ToolboxForm25()
            form.Combo1.SelectedIndex = 0
            form.FirstFormatRadio.Checked = True
            form.RadioButton7.Checked = True
            Run(form, "ApplyNumberFormatClick", form.Command1, EventArgs.Empty)
        End Using
        Assert.Equal({10000.0, 1.0}, {CDbl(sheet.Range("A1").Value), CDbl(sheet.Range("B1").Value)})
        Assert.Null(sheet.Range("C1").Value)
    End Sub

    ' With its surname fixed, the random-name tab fills each cell of the range picked by its + button
    ' with a name of that surname, none twice.
    <Fact>
    Public Sub RandomNameTabFillsThePickedRangeWithDistinctNamesOfTheFixedSurname()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        Using form As New ToolboxForm24()
            form.Show()
            form.TabControl1.SelectedTab = form.TabPage2
            _fixture.App.InputBoxAnswers.Enqueue(sheet.Range("B2:B4"))
            Run(form, "HandleRefreshButton", form.XM_Button1, EventArgs.Empty)
            Assert.Equal("B2:B4", form.XM_TextBox1.Text)
            form.XM_ZDXing.Checked = True
            form.XinComboBox.Text = "王"
            form.AcceptCheckBox.Checked = True
            Run(form, "GenerateAndExportRows", form.QdButton, EventArgs.Empty)
        End Using
        Dim names = {"B2", "B3", "B4"}.Select(Function(a) CStr(sheet.Range(a).Value)).ToList()
        Assert.All(names, Sub(n) Assert.StartsWith("王", n))
        Assert.Equal(3, names.Distinct().Count())
    End Sub

    ' The date form's run (ProcessSelectedDates) first compares TypeName(Selection) with a hidden
    ' string, so here it stops there; its writer of one cell runs.
    <Fact>
    Public Sub DateFormWritesTheDateAsTextWithTheFormatGiven()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        Using form As New ToolboxForm28()
            form.ApplyCellFormat(sheet.Range("A1"), "@", 7, True, New Date(2023, 6, 15), True, False)
        End Using
        Assert.Contains("2023", CStr(sheet.Range("A1").Value))
        Assert.Equal("@", CStr(sheet.Range("A1").NumberFormatLocal))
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

    ' The name-range print (ProcessWorksheets, on the print button) begins with the licence gate:
    ' unregistered, it closes, shows the registration form and fills nothing.
    <Fact>
    Public Sub NameRangePrintStopsAtTheRegistrationForm()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        Dim form As New ToolboxForm18()
        form.Show()
        form.ListBox1.Items.Add("A1")
        Assert.True(ShowsRegistrationForm(Sub() form.bDY.PerformClick()))
        Assert.True(form.IsDisposed)
        Assert.Null(sheet.Range("A1").Value)
    End Sub

    ' The links job (UpdateWorkbookFormulas, on Command1) begins with the licence gate:
    ' unregistered, it closes and shows the registration form, and the marked cell keeps its value.
    <Fact>
    Public Sub MarkedCellLinksStopAtTheRegistrationForm()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Value = 5
        sheet.Range("A1").Interior.Color = 255
        Dim form As New ToolboxForm27()
        form.Show()
        form.Command1.PerformClick()
        Dim gates = System.Windows.Forms.Application.OpenForms.OfType(Of RegistrationForm)().ToList()
        gates.ForEach(Sub(g) g.Close())
        Assert.True(form.IsDisposed)
        Assert.NotEmpty(gates)
        Assert.Equal(5.0, CDbl(sheet.Range("A1").Value))
    End Sub

    ' A filter box's TextChanged ticks its check box through a member named by a hidden string, so
    ' here typing raises MissingMemberException after the text is set; the text stays.
    Private Shared Sub TypeInto(box As System.Windows.Forms.TextBox, text As String)
        Try
            box.Text = text
        Catch ex As MissingMemberException
        End Try
    End Sub

    ' The rename form's name filters (DYJKZM): the first keeps the names holding its text, the
    ' second then drops those holding its own; folders in the path do not count.
    <Fact>
    Public Sub RenameFormNameFiltersKeepAndDropByTheShortName()
        Using form As New ToolboxForm21()
            form.PrimaryCheckBox.Checked = True
            TypeInto(form.PrimaryTextBox, "xls")
            form.SecondaryCheckBox.Checked = True
            TypeInto(form.SecondaryTextBox, "old")
            Dim names As New List(Of String) From {"C:\old\new.xls", "C:\a\old.xls", "C:\xls\b.doc"}
            Run(form, "DYJKZM", names)
            Assert.Equal({"C:\old\new.xls"}, names)
        End Using
    End Sub
End Class
