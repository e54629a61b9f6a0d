' The cell-merging, comparison and tax tools: the forms' jobs, driven through their own handlers on a workbook made here.
<Collection("AddIn")>
Public Class MergeAndTaxToolTests
    ''' <summary>
    ''' The fixture is shared by the whole AddIn collection, so the App keeps the workbooks and
    ''' forms earlier tests left behind.
    ''' </summary>
    Private ReadOnly _fixture As AddInFixture

    Public Sub New(fixture As AddInFixture)
        _fixture = fixture
    End Sub

    ''' <summary>
    ''' Button4 copies the active cell's value into the first box and Button5 into the second, so
    ''' each Select must come before its click. The third box shows 100 − 30.5 = 69.5, formatted
    ''' with the form's pattern. Finally closes the form even when an assert fails.
    ''' </summary>
    <Fact>
    Public Sub AmountFormTakesTheActiveCellsAndShowsTheirDifference()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Value = 100
        sheet.Range("B1").Value = 30.5
        Dim form As New EXCEL必备工具箱.ExcelToolboxForm16()
        Try
            form.Show()
            sheet.Range("A1").Select()
            form.Button4.PerformClick()
            sheet.Range("B1").Select()
            form.Button5.PerformClick()
            Assert.Equal("100", form.PathTextBox.Text)
            Assert.Equal("30.5", form.KeyTextBox.Text)
            Assert.Equal(Format(69.5, "#11434"), form.DescriptionTextBox.Text)
        Finally
            form.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The multi-line box is enabled only while the second option is checked. Checking the fourth
    ''' option clears the second and disables the box again, so the two options are never checked
    ''' together.
    ''' </summary>
    <Fact>
    Public Sub ComparisonFormKeepsItsOptionsExclusive()
        Dim form As New EXCEL必备工具箱.ComparisonToolForm()
        Try
            form.Show()
            Assert.False(form.multiLineCheckBox.Enabled)
            form.SecondOptionCheckBox.Checked = True
            Assert.True(form.multiLineCheckBox.Enabled)
            Assert.False(form.FourthOptionCheckBox.Checked)
            form.FourthOptionCheckBox.Checked = True
            Assert.False(form.SecondOptionCheckBox.Checked)
            Assert.False(form.multiLineCheckBox.Enabled)
        Finally
            form.Close()
        End Try
    End Sub
    ''' <summary>Raises a link's LinkClicked as a click on it does.</summary>
    Private Shared Sub ClickLink(link As Windows.Forms.LinkLabel)
        ' A label without links gets a zero-length one, so Links(0) exists for the event
        ' arguments.
        If link.Links.Count = 0 Then link.Links.Add(0, 0)
        ' OnLinkClicked is protected, so it is reached through reflection. Calling it raises
        ' LinkClicked to the form's handlers without a mouse.
        GetType(Windows.Forms.LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(link, {New Windows.Forms.LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    ''' <summary>
    ''' The form is only constructed, never shown, yet its link handler opens a ComparisonToolForm.
    ''' Exactly one must be open, and it is closed so it does not stay for later tests.
    ''' </summary>
    <Fact>
    Public Sub FunctionListOpensTheLookupTableForm()
        Dim form As New EXCEL必备工具箱.ToolboxForm16()
        Try
            ClickLink(form.LinkLabel12)
            Dim opened = Windows.Forms.Application.OpenForms.OfType(Of EXCEL必备工具箱.ComparisonToolForm)().ToList()
            Assert.Single(opened)
            opened(0).Close()
        Finally
            form.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' In the same way, the picture form's first link must open one ToolboxForm23 whose edit button
    ''' exists. That window is closed before the form is disposed.
    ''' </summary>
    <Fact>
    Public Sub PictureFormLinkOpensTheWorkbookListForm()
        Dim form As New EXCEL必备工具箱.ToolboxForm9()
        Try
            ClickLink(form.LinkLabel1)
            Dim opened = Windows.Forms.Application.OpenForms.OfType(Of EXCEL必备工具箱.ToolboxForm23)().ToList()
            Assert.Single(opened)
            Assert.NotNull(opened(0).BT_edit)
            opened(0).Close()
        Finally
            form.Dispose()
        End Try
    End Sub

    ' A picture job that fails (the picture list at its first header cell, written through a hidden
    ' member name; the resize at a file that is no picture) tells the failure and gives Excel and the
    ' form back.
    <Theory>
    <InlineData("Button4")>
    <InlineData("Button1")>
    Public Sub PictureJobsGiveExcelAndTheFormBackWhenTheyFail(button As String)
        ' The temp file ends in .png but holds plain text, so any job that loads it as an image
        ' fails. The GUID gives each run its own file name.
        Dim picture = IO.Path.Combine(IO.Path.GetTempPath(), "tpxx-" & Guid.NewGuid().ToString("N") & ".png")
        IO.File.WriteAllText(picture, "no picture")
        _fixture.App.Workbooks.Add()
        Using form As New EXCEL必备工具箱.ToolboxForm9()
            form.Show()
            ' Controls.Find with True also searches nested containers for the button named by the
            ' theory data. AnsweringFileDialogs gets the file's path to answer the dialog the job
            ' opens.
            Dim messages = DismissingMessages(Sub() AnsweringFileDialogs(Sub() CType(form.Controls.Find(button, True)(0), Windows.Forms.Button).PerformClick(), picture))
            Assert.Single(messages)
            ' One message reports the failure. GroupBox1 is enabled and ScreenUpdating is true
            ' again, which shows the job restored what it had switched off.
            Assert.True(form.GroupBox1.Enabled)
        End Using
        Assert.True(_fixture.App.ScreenUpdating)
    End Sub

    <Fact>
    Public Sub PictureDateIsReadFromTheExifBytesAndABadOneGivesNothing()
        ' PropertyItem has no public constructor, so an uninitialized instance is made and its
        ' Value and Len are set by hand.
        Dim item = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(Drawing.Imaging.PropertyItem)), Drawing.Imaging.PropertyItem)
        ' The bytes follow the EXIF date layout yyyy:MM:dd HH:mm:ss, ended by a null byte, 20
        ' bytes in all.
        item.Value = Text.Encoding.ASCII.GetBytes("2021:07:15 14:03:09" & vbNullChar)
        item.Len = item.Value.Length
        Dim form As New EXCEL必备工具箱.ToolboxForm9()
        Try
            Assert.Equal(New DateTime(2021, 7, 15, 14, 3, 9), form.GetImgDate(item))
            ' Month 13 and day 45 are not a valid date, so GetImgDate returns Nothing instead of
            ' throwing. Len still matches because the new text is also 20 bytes.
            item.Value = Text.Encoding.ASCII.GetBytes("2021:13:45 14:03:09" & vbNullChar)
            Assert.Equal(Nothing, form.GetImgDate(item))
        Finally
            form.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' With RadioByBS checked and 2 in the box, each row's height is multiplied by 2, so 15 becomes
    ''' 30. SetRowHeight is private, so it is called through reflection with the range, and the form
    ''' is never shown.
    ''' </summary>
    <Fact>
    Public Sub RowHeightFormMultipliesTheRowsHeights()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Value = 1
        sheet.Range("A2").Value = 2
        sheet.Range("A1:A2").RowHeight = 15
        Using form As New EXCEL必备工具箱.WorksheetToolForm()
            form.RadioByBS.Checked = True
            form.TextBox1.Text = "2"
            Dim args As Object() = {sheet.Range("A1:A2")}
            GetType(EXCEL必备工具箱.WorksheetToolForm).GetMethod("SetRowHeight", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, args)
            Assert.Equal(30.0, CDbl(sheet.Range("A1").RowHeight))
            Assert.Equal(30.0, CDbl(sheet.Range("A2").RowHeight))
            ' Two areas on the same rows: each row is doubled once.
            args = {sheet.Range("A1:A2,C1:C2")}
            GetType(EXCEL必备工具箱.WorksheetToolForm).GetMethod("SetRowHeight", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, args)
        End Using
        ' After the second call rows 1 and 2 are 60, not 120, so rows shared by both areas were
        ' multiplied only once.
        Assert.Equal(60.0, CDbl(sheet.Range("A1").RowHeight))
        Assert.Equal(60.0, CDbl(sheet.Range("A2").RowHeight))
    End Sub

    ''' <summary>
    ''' Option1 and Option2 exclude each other. With CG_Opt_ZX checked, the caption of CG_Opt_LX
    ''' depends on CG_chk_FBHBNR, changing when that box is ticked.
    ''' </summary>
    <Fact>
    Public Sub MergeToolOptionsFollowTheModeAndTheDirection()
        Using merge As New EXCEL必备工具箱.ToolboxForm15()
            merge.Option1.Checked = True
            merge.Option2.Checked = True
            Assert.False(merge.Option1.Checked)
            merge.CG_Opt_ZX.Checked = True
            Assert.Equal("按列合并", merge.CG_Opt_LX.Text)
            merge.CG_chk_FBHBNR.Checked = True
            Assert.Equal("合并相同内容", merge.CG_Opt_LX.Text)
        End Using
    End Sub
    ''' <summary>
    ''' Option1 merges A2:A5 into one cell whose value is a, b, c and d joined by line feeds, and
    ''' shows the completion message.
    ''' </summary>
    <Fact>
    Public Sub MergeToolJoinsTheSelectedValuesIntoOneMergedCell()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A2:A5").Value = New Object(,) {{"a"}, {"b"}, {"c"}, {"d"}}
        sheet.Range("A2:A5").Select()
        Using merge As New EXCEL必备工具箱.ToolboxForm15()
            merge.Show()
            merge.TabControl1.SelectedIndex = 0
            merge.Option1.Checked = True
            Assert.Equal({"[完成提示]"}, DismissingMessages(AddressOf merge.Command1.PerformClick))
            ' A single cell is turned away, and Excel's alerts must be on again after it.
            sheet.Range("C1").Select()
            Assert.Equal({"当前数据信息过少，无法使用该功能！"}, DismissingMessages(AddressOf merge.Command1.PerformClick))
            Assert.True(_fixture.App.DisplayAlerts)
        End Using
        Assert.Equal("$A$2:$A$5", sheet.Range("A3").MergeArea.Address)
        Assert.Equal("a" & vbLf & "b" & vbLf & "c" & vbLf & "d", CStr(sheet.Range("A2").Value))
    End Sub
    ''' <summary>
    ''' A1:A3 reads x, y, y, with another y in A4 outside the selection, but only A2:A3 is merged,
    ''' so the run stops at the selection's end. In the fill mode B1:B3 reads p, q, blank: the blank
    ''' joins q above into B2:B3, and r in B4 is left out.
    ''' </summary>
    <Fact>
    Public Sub MergeToolMergesTheLastRunOfTheBlockWhateverLiesPastIt()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1:A4").Value = New Object(,) {{"x"}, {"y"}, {"y"}, {"y"}}
        sheet.Range("B1:B4").Value = New Object(,) {{"p"}, {"q"}, {Nothing}, {"r"}}
        Using merge As New EXCEL必备工具箱.ToolboxForm15()
            merge.Show()
            merge.TabControl1.SelectedIndex = 0
            merge.Option2.Checked = True
            merge.CG_Opt_ZX.Checked = True
            merge.CG_Opt_LX.Checked = True
            merge.CG_chk_FBHBNR.Checked = True
            ' Equal values: A4 past the block holds the last run's value.
            sheet.Range("A1:A3").Select()
            DismissingMessages(AddressOf merge.Command1.PerformClick)
            ' Blanks join the filled cell above: B4 past the block is filled.
            merge.OptionMergeFill.Checked = True
            sheet.Range("B1:B3").Select()
            DismissingMessages(AddressOf merge.Command1.PerformClick)
        End Using
        Assert.Equal("$A$2:$A$3", sheet.Range("A3").MergeArea.Address)
        Assert.Equal("$B$2:$B$3", sheet.Range("B3").MergeArea.Address)
    End Sub
    ''' <summary>
    ''' With groups of 3, A1:A4 becomes A1:A3 merged and A4 on its own, so the last group is cut at
    ''' the selection's edge. A5 keeps e.
    ''' </summary>
    <Fact>
    Public Sub MergeToolEndsTheLastGroupOfRowsAtTheBlock()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1:A5").Value = New Object(,) {{"a"}, {"b"}, {"c"}, {"d"}, {"e"}}
        sheet.Range("A1:A4").Select()
        Using merge As New EXCEL必备工具箱.ToolboxForm15()
            merge.Show()
            merge.TabControl1.SelectedIndex = 0
            merge.Option2.Checked = True
            merge.CG_Opt_ZX.Checked = True
            merge.CG_N_each.Value = 3
            DismissingMessages(AddressOf merge.Command1.PerformClick)
            ' A group size of 0, where the box starts, counts as 1, so the run comes to its end.
            sheet.Range("B1:B2").Value = "b"
            sheet.Range("B1:B2").Select()
            merge.CG_N_each.Value = 0
            Assert.Equal({"[完成提示]"}, DismissingMessages(AddressOf merge.Command1.PerformClick))
        End Using
        Assert.Equal("$A$1:$A$3", sheet.Range("A1").MergeArea.Address)
        Assert.Equal({"$A$4", "e"}, {sheet.Range("A4").MergeArea.Address, CStr(sheet.Range("A5").Value)})
    End Sub
    ''' <summary>
    ''' The first form is disposed after choosing tab 7, yet a new instance opens on tab 7. The
    ''' choice is therefore stored outside the form and read when it loads.
    ''' </summary>
    <Fact>
    Public Sub MergeToolOpensOnTheTabItSavedLast()
        Using first As New EXCEL必备工具箱.ToolboxForm15()
            first.Show()
            first.TabControl1.SelectedIndex = 7
        End Using
        Using merge As New EXCEL必备工具箱.ToolboxForm15()
            merge.Show()
            Assert.Equal(7, merge.TabControl1.SelectedIndex)
        End Using
    End Sub
    ''' <summary>
    ''' The ribbon item named 超级合并单元格 must open exactly one merge tool, which is found among the
    ''' open forms and closed.
    ''' </summary>
    <Fact>
    Public Sub MergeCellsButtonOpensTheMergeTool()
        Dim ribbon = _fixture.Loaded.Ribbons.Single(Function(r) r.GetType().Name = "ExcelToolboxRibbon")
        Dim button = ribbon.Tabs.SelectMany(Function(t) t.Groups).SelectMany(Function(g) g.Items).OfType(Of Microsoft.Office.Tools.Ribbon.RibbonClickable)().Single(Function(c) c.Name = "超级合并单元格")
        button.PerformClick()
        Dim merge = Windows.Forms.Application.OpenForms.OfType(Of EXCEL必备工具箱.ToolboxForm15)().Single()
        merge.Close()
    End Sub

    ''' <summary>
    ''' A base of 3500 and income of 8500 leave 5000 taxable, which falls in the 20% bracket with a
    ''' quick deduction of 555: 5000 × 0.2 − 555 = 445. Income of 3000 is below the base, so the tax
    ''' is 0.
    ''' </summary>
    <Fact>
    Public Sub TaxCalculatorWorksOutTheMonthlyTaxByTheBrackets()
        Using form As New EXCEL必备工具箱.ToolboxForm13()
            form.Show()
            form.NewOption1.Checked = True
            form.NewJS.Text = "3500"
            form.NewText1.Text = "8500"
            form.NewButton1.PerformClick()
            Assert.Equal({"445", "0.2", "555"}, {form.NewText2.Text, form.NewText3.Text, form.NewText4.Text})
            form.NewText1.Text = "3000"
            form.NewButton1.PerformClick()
            Assert.Equal("0", form.NewText2.Text)
        End Using
    End Sub

    ''' <summary>
    ''' NewButton2 copies the active cell into the income box and computes 445 as above. With the
    ''' empty A2 active, the box keeps 8500.
    ''' </summary>
    <Fact>
    Public Sub TaxCalculatorTakesTheActiveCellAndSkipsAnEmptyOne()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Value = 8500
        Using form As New EXCEL必备工具箱.ToolboxForm13()
            form.Show()
            form.NewOption1.Checked = True
            form.NewJS.Text = "3500"
            sheet.Range("A1").Select()
            form.NewButton2.PerformClick()
            Assert.Equal({"8500", "445"}, {form.NewText1.Text, form.NewText2.Text})
            sheet.Range("A2").Select()
            form.NewButton2.PerformClick()
            Assert.Equal("8500", form.NewText1.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Button13 on TabPage3 closes the calculator and opens the registration form without filling
    ''' the result. The registration form is closed so it does not stay open for later tests.
    ''' </summary>
    <Fact>
    Public Sub TaxCalculatorsBehindTheRegistrationShowItAndStop()
        Dim form As New EXCEL必备工具箱.ToolboxForm13()
        form.Show()
        form.TabControl1.SelectedTab = form.TabPage3
        form.NText1.Text = "100000"
        form.Button13.PerformClick()
        Assert.True(form.IsDisposed)
        Assert.Equal("", form.NText2.Text)
        Dim prompt = Windows.Forms.Application.OpenForms.OfType(Of EXCEL必备工具箱.RegistrationForm)().Single()
        prompt.Close()
    End Sub

    ''' <summary>
    ''' LWbutton2 on TabPage4 closes this form and opens the amount form, which is then closed.
    ''' </summary>
    <Fact>
    Public Sub TaxCalculatorOpensTheAmountForm()
        Dim form As New EXCEL必备工具箱.ToolboxForm13()
        form.Show()
        form.TabControl1.SelectedTab = form.TabPage4
        form.LWbutton2.PerformClick()
        Assert.True(form.IsDisposed)
        Dim amount = Windows.Forms.Application.OpenForms.OfType(Of EXCEL必备工具箱.ExcelToolboxForm16)().Single()
        amount.Close()
    End Sub
End Class
