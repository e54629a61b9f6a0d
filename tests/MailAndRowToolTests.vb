Imports System.Reflection
Imports System.Windows.Forms
Imports EXCEL必备工具箱

' The mail, row, picture and page-break tools: each form's job, run through the form's own handlers on a workbook made here.
<Collection("AddIn")>
Public Class MailAndRowToolTests
    ''' <summary>
    ''' The fixture is passed in by xUnit and shared by every class in the AddIn collection. It
    ''' supplies the App and the loaded add-in. Workbooks and forms left open by one test are
    ''' therefore still there for the next test.
    ''' </summary>
    Private ReadOnly _fixture As AddInFixture

    Public Sub New(fixture As AddInFixture)
        _fixture = fixture
    End Sub

    ''' <summary>
    ''' Each call adds a new workbook and returns its active sheet. A test starts on a blank sheet,
    ''' while earlier workbooks stay open in the shared App.
    ''' </summary>
    Private Function NewSheet() As Excel.Worksheet
        Return CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
    End Function

    ''' <summary>
    ''' Column A reads x, x, x, y, y, z. With column A and the second option, a break goes above
    ''' each row whose value differs from the row above, which gives breaks at rows 4 and 6. The
    ''' first two asserts check what the form shows on opening: column A and an interval of 6.
    ''' </summary>
    <Fact>
    Public Sub PageBreakFormBreaksWhereTheChosenColumnChanges()
        Dim sheet = NewSheet()
        For Each r In {1, 2, 3}
            sheet.Cells(r, 1).Value = "x"
        Next
        For Each r In {4, 5}
            sheet.Cells(r, 1).Value = "y"
        Next
        sheet.Cells(6, 1).Value = "z"
        Using form As New PageBreakForm()
            form.Show()
            Assert.Equal("A", form.cCOL.Text)
            Assert.Equal(6D, form.IntervalNumeric.Value)
            form.RadioButton2.Checked = True
            DismissingMessages(AddressOf form.Button1.PerformClick)
        End Using
        Assert.Equal({4, 6}, sheet.HPageBreaks.Cast(Of Excel.HPageBreak)().Select(Function(b) b.Location.Row).ToArray())
    End Sub

    ''' <summary>
    ''' A1:A4 hold 1 to 4, the target is 5 and at most 2 groups are allowed, so the groups are {2,3}
    ''' and {1,4}. They go to a sheet placed first in the workbook, one column per group, with a
    ''' heading in row 2 and the members below it.
    ''' </summary>
    <Fact>
    Public Sub SubsetSumFormListsTheGroupsOfSelectedCellsThatMakeTheTarget()
        Dim sheet = NewSheet()
        For r = 1 To 4
            sheet.Cells(r, 1).Value = r
        Next
        sheet.Range("A1:A4").Select()
        Using form As New SubsetSumForm()
            form.Show()
            form.TargetTextBox.Text = "5"
            form.ResultTextBox.Text = "2"
            DismissingMessages(AddressOf form.Command1.PerformClick)
        End Using
        Dim results = CType(sheet.Parent.Worksheets(1), Excel.Worksheet)
        Assert.NotSame(sheet, results)
        Assert.Equal({"组1", "2", "3", "组2", "1", "4"}, {results.Cells(2, 1), results.Cells(3, 1), results.Cells(4, 1), results.Cells(2, 2), results.Cells(3, 2), results.Cells(4, 2)}.Select(Function(c) CStr(c.Value)).ToArray())
        ' The selection ends as A2:A3. On the source sheet these are the cells holding 2 and 3,
        ' the first group's values.
        Assert.Equal({"$A$2", "$A$3"}, CType(_fixture.App.Selection, Excel.Range).Cells.Cast(Of Excel.Range)().Select(Function(c) c.Address).ToArray())
    End Sub

    ''' <summary>
    ''' Only two subsets of 5, -2 and 2 reach 5: {5} and {5,-2,2}. Each is listed in one column
    ''' only, so C3 stays empty even though up to 10 groups are allowed.
    ''' </summary>
    <Fact>
    Public Sub SubsetSumFormAddsNegativeValuesAndListsEachGroupOnce()
        Dim sheet = NewSheet()
        sheet.Range("A1:A3").Value = New Object(,) {{5}, {-2}, {2}}
        sheet.Range("A1:A3").Select()
        Using form As New SubsetSumForm()
            form.Show()
            form.TargetTextBox.Text = "5"
            form.ResultTextBox.Text = "10"
            DismissingMessages(AddressOf form.Command1.PerformClick)
        End Using
        Dim results = CType(sheet.Parent.Worksheets(1), Excel.Worksheet)
        Assert.NotSame(sheet, results)
        Assert.Equal({"5", Nothing, "5", "-2", "2", Nothing}, {results.Cells(3, 1), results.Cells(4, 1), results.Cells(3, 2), results.Cells(4, 2), results.Cells(5, 2), results.Cells(3, 3)}.Select(Function(c) CStr(c.Value)).ToArray())
    End Sub

    ''' <summary>
    ''' An empty target shows no message and leaves the form open. The workbook keeps its single
    ''' sheet, so no results sheet was added.
    ''' </summary>
    <Fact>
    Public Sub SubsetSumFormWithNoTargetLeavesTheSheetAlone()
        Dim sheet = NewSheet()
        sheet.Cells(1, 1).Value = 5
        sheet.Range("A1").Select()
        Using form As New SubsetSumForm()
            form.Show()
            form.TargetTextBox.Text = ""
            Assert.Empty(DismissingMessages(AddressOf form.Command1.PerformClick))
            Assert.False(form.IsDisposed)
        End Using
        Assert.Equal(1, CInt(sheet.Parent.Worksheets.Count))
    End Sub

    ' A text header in the selection is passed over rather than read as a number.
    <Fact>
    Public Sub SubsetSumFormSkipsATextHeaderInTheSelection()
        Dim sheet = NewSheet()
        sheet.Cells(1, 1).Value = "金额"
        For r = 2 To 5
            sheet.Cells(r, 1).Value = r - 1
        Next
        sheet.Range("A1:A5").Select()
        Dim messages As List(Of String)
        Using form As New SubsetSumForm()
            form.Show()
            form.TargetTextBox.Text = "5"
            form.ResultTextBox.Text = "2"
            messages = DismissingMessages(AddressOf form.Command1.PerformClick)
        End Using
        ' Only the completion message appears, so the text in A1 caused no error. A second group
        ' heading in B2 shows that both groups of 1 to 4 were still found.
        Assert.Equal({"【完成】"}, messages)
        Assert.Equal("组2", CStr(CType(sheet.Parent.Worksheets(1), Excel.Worksheet).Cells(2, 2).Value))
    End Sub

    ''' <summary>
    ''' Each rectangle starts 1 point inside its cell and is 5 points square, so its corners stay
    ''' within B2 or D5. With the second option, each shape's name is written into the cell under
    ''' its top-left corner.
    ''' </summary>
    <Fact>
    Public Sub PictureNamingWritesEachPictureNameInItsTopLeftCell()
        Dim sheet = NewSheet()
        Dim names As New List(Of String)
        For Each address In {"B2", "D5"}
            Dim cell = sheet.Range(address)
            names.Add(sheet.Shapes.AddShape(Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle, CSng(cell.Left) + 1, CSng(cell.Top) + 1, 5, 5).Name)
        Next
        sheet.Range("A1").Select()
        Dim captions As List(Of String)
        Using form As New ToolboxForm8()
            form.Show()
            form.RadioButton2.Checked = True
            captions = DismissingMessages(AddressOf form.Button1.PerformClick)
        End Using
        Assert.Equal({"图片命名完成！"}, captions.ToArray())
        Assert.Equal(names.ToArray(), {CStr(sheet.Range("B2").Value), CStr(sheet.Range("D5").Value)})
    End Sub

    ''' <summary>
    ''' The rectangle starts 1 point into B2 and is exactly as wide as B2, so its right edge lies 1
    ''' point into C2, whose merge area is C2:D2. With the first option the name goes one cell right
    ''' of that merge area, into E2, not into C2 or D2.
    ''' </summary>
    <Fact>
    Public Sub PictureNamingPutsTheNameRightOfAMergedBottomRightCell()
        Dim sheet = NewSheet()
        sheet.Range("C2:D2").Merge()
        Dim cell = sheet.Range("B2")
        Dim name = sheet.Shapes.AddShape(Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle, CSng(cell.Left) + 1, CSng(cell.Top) + 1, CSng(cell.Width), 5).Name
        sheet.Range("A1").Select()
        Using form As New ToolboxForm8()
            form.Show()
            form.RadioButton1.Checked = True
            DismissingMessages(AddressOf form.Button1.PerformClick)
        End Using
        Assert.Equal(name, CStr(sheet.Range("E2").Value))
    End Sub

    ''' <summary>
    ''' FistMM holds the first entry. A different second entry gives one message, leaves Password
    ''' empty and keeps the form open. A matching entry sets Password and closes the form, which the
    ''' IsDisposed check shows; that is why no Using block is needed.
    ''' </summary>
    <Fact>
    Public Sub PasswordFormKeepsThePasswordOnlyWhenItMatchesTheFirstEntry()
        Dim form As New PasswordForm With {.FistMM = "abc"}
        form.Show()
        form.PasswordBox.Text = "abd"
        Assert.Single(DismissingMessages(AddressOf form.Button1.PerformClick))
        Assert.Equal("", form.Password)
        form.PasswordBox.Text = "abc"
        form.Button1.PerformClick()
        Assert.True(form.IsDisposed)
        Assert.Equal("abc", form.Password)
    End Sub

    ''' <summary>
    ''' The shapes sit at B2 and H20 and the selection is A1:C3, so only the first shape's corner is
    ''' inside. The summary therefore counts one object and one autoshape.
    ''' </summary>
    <Fact>
    Public Sub ShapeCountFormCountsOnlyTheShapesWhoseCornerIsInTheSelection()
        Dim sheet = NewSheet()
        For Each address In {"B2", "H20"}
            Dim cell = sheet.Range(address)
            sheet.Shapes.AddShape(Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle, CSng(cell.Left) + 1, CSng(cell.Top) + 1, 5, 5)
        Next
        sheet.Range("A1:C3").Select()
        Dim messages As List(Of String)
        Using form As New ShapeCountForm()
            form.Show()
            form.ActiveSheetRadio.Checked = True
            messages = DismissingMessages(AddressOf form.Button1.PerformClick)
        End Using
        Assert.Contains(messages, Function(t) t.StartsWith("格式复制共有对象1个") AndAlso t.Contains("自选图形1个"))
    End Sub
    ''' <summary>
    ''' The expected figures show the amount box holds the number of periods and the link box the
    ''' rate in percent. At 5% over 10 periods: 1.05^10 = 1.6289 and its inverse is 0.6139; (1.6289
    ''' − 1) / 0.05 = 12.5779; 12.5779 / 1.6289 = 7.7217; 1 / 7.7217 = 0.1295 and 1 / 12.5779 =
    ''' 0.0795. Without a rate the click only asks for one and fills nothing.
    ''' </summary>
    <Fact>
    Public Sub CompoundInterestFormFillsTheSixFactorsAndAsksForAMissingRate()
        Using form As New ToolboxForm12()
            form.Show()
            form.AmountBox.Text = "10"
            Assert.Equal({"请输入利率"}, DismissingMessages(AddressOf form.Command1.PerformClick))
            Assert.Equal("", form.Text2.Text)
            form.LinkBox.Text = "5"
            form.Command1.PerformClick()
            Assert.Equal({1.6289, 0.6139, 12.5779, 7.7217, 0.1295, 0.0795},
                         {form.Text2, form.Text4, form.Text6, form.Text8, form.Text10, form.Text12}.Select(Function(t) Math.Round(CDbl(t.Text), 4)).ToArray())
        End Using
    End Sub
    ''' <summary>
    ''' Source and target are set to the same language, so the click shows only the refusal and A1
    ''' keeps its text.
    ''' </summary>
    <Fact>
    Public Sub TranslationFormRefusesTheSameSourceAndTargetLanguage()
        Dim sheet = NewSheet()
        sheet.Cells(1, 1).Value = "你好"
        sheet.Range("A1").Select()
        Using form As New ToolboxForm7()
            ' Its Load stops at a setting whose name was taken out of the file (GetSetting refuses "").
            DismissingMessages(AddressOf form.Show)
            form.ComboBox1.Text = "英语"
            form.ComboBox2.Text = "英语"
            Assert.Equal({"源语言与目标语言一样，无需翻译！"}, DismissingMessages(AddressOf form.Button1.PerformClick))
        End Using
        Assert.Equal("你好", CStr(sheet.Cells(1, 1).Value))
    End Sub
    ''' <summary>
    ''' The ribbon item rbFFYJ creates and opens the form, so the test finds it among the open forms
    ''' instead of building it.
    ''' </summary>
    <Fact>
    Public Sub PayslipMailFormKeepsTheHeaderRowsInTheWorkbookAndAsksForThePeriodCell()
        Dim book = _fixture.App.Workbooks.Add()
        CType(book.ActiveSheet, Excel.Worksheet).Cells(1, 1).Value = "x"
        ' The ribbon's 发送邮件 button opens the window (Ctrl is up).
        Dim ribbon = _fixture.Loaded.Ribbons.Single(Function(r) r.GetType().Name = "ExcelToolboxRibbon")
        ribbon.Tabs.SelectMany(Function(t) t.Groups).SelectMany(Function(g) g.Items).OfType(Of Microsoft.Office.Tools.Ribbon.RibbonClickable)().Single(Function(c) c.Name = "rbFFYJ").PerformClick()
        Using form = Application.OpenForms.OfType(Of ToolboxForm10)().Single()
            form.FirstNumericUpDown2.Value = 3
            form.SecondNumericUpDown2.Value = 7
            ' Setting 7 reads back as 4, so this box does not go above 4 here.
            Assert.Equal(4D, form.SecondNumericUpDown2.Value)
            ' Both box values are stored as custom document properties of the new workbook, so
            ' they are kept with that file.
            Dim kept = CType(book.CustomDocumentProperties, IEnumerable).Cast(Of Microsoft.Office.Core.DocumentProperty)().ToDictionary(Function(p) p.Name, Function(p) CStr(p.Value))
            Assert.Equal("3", kept("冻结行"))
            Assert.Equal("4", kept("冻结列"))
            Dim before = _fixture.App.Workbooks.Count
            ' With no period cell given, the click stops at one prompt and opens no extra
            ' workbook.
            Assert.Equal({CStr(ResourceLoader.StringResources.GetString(10092))}, DismissingMessages(AddressOf form.Button1.PerformClick))
            Assert.Equal(before, _fixture.App.Workbooks.Count)
        End Using
    End Sub

    <Fact>
    Public Sub PayslipMailFormGivesItsControlsAndTheMailFormatBackWhenTheRunStops()
        ' Two header rows naming the name and address columns, one row to mail; every question is
        ' answered Yes. The run stops in its row loop (a hidden member name here): the form must be
        ' usable again, and the kept mail format (cleared while the run sends) put back.
        Dim format = ResourceLoader.StringResources.GetString(10788)
        ExcelTools.ExcelHelper.WriteSetting(format, "1")
        Dim sheet = NewSheet()
        sheet.Range("A2:B3").Value = New Object(,) {{ResourceLoader.StringResources.GetString(7826), ResourceLoader.StringResources.GetString(10248)}, {"x", "a" & ResourceLoader.StringResources.GetString(10676)}}
        ' Every 50 ms the timer finds open forms whose type name contains MessageBox and sets
        ' their result to Yes. This answers each question the run asks while PerformClick blocks.
        Using form As New ToolboxForm10(), yes As New Timer With {.Interval = 50}
            form.Show()
            form.InputTextBox2.Text = "D1"
            form.FirstNumericUpDown2.Value = 1
            form.SecondNumericUpDown2.Value = 2
            AddHandler yes.Tick, Sub()
                                     For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name.Contains("MessageBox")).ToList()
                                         box.DialogResult = DialogResult.Yes
                                     Next
                                 End Sub
            yes.Start()
            form.Button1.PerformClick()
            ' Button1 is enabled again, which shows the stopped run gave the form its controls
            ' back.
            Assert.True(form.Button1.Enabled)
        End Using
        ' The stored format reads back as the "1" written at the start. It is then reset to empty
        ' so later tests do not inherit it.
        Assert.Equal("1", ExcelTools.ExcelHelper.ReadSetting(format))
        ExcelTools.ExcelHelper.WriteSetting(format, "")
    End Sub

    ''' <summary>
    ''' The sample button writes a titled table onto the active sheet. It puts headers in row 2,
    ''' data from row 4, a product formula in column F and a SUM total in row 9. It also makes row 1
    ''' 28 points high and turns gridlines off.
    ''' </summary>
    <Fact>
    Public Sub InsertRowsFormSampleBuildsTheTitledTableWithItsFormulas()
        Using form As New ToolboxForm2()
            form.Show()
            form.TabControl1.SelectedTab = form.TabPage1
            form.BTH_SL.PerformClick()
        End Using
        Dim sheet = CType(_fixture.App.ActiveSheet, Excel.Worksheet)
        Assert.Equal("图号", CStr(sheet.Range("A2").Value))
        Assert.Equal("=B4*C4", CStr(sheet.Range("F4").Formula))
        Assert.Equal(120.0, CDbl(sheet.Range("B4").Value))
        Assert.Equal("=SUM(B4:B8)", CStr(sheet.Range("B9").Formula))
        Assert.Equal(28.0, CDbl(sheet.Rows(1).RowHeight))
        Assert.False(_fixture.App.ActiveWindow.DisplayGridlines)
    End Sub

    ''' <summary>
    ''' On a protected sheet the insert button shows one message. A2 still holds 1 and A3 stays
    ''' empty, so no row was inserted.
    ''' </summary>
    <Fact>
    Public Sub InsertTitleRowsOnAProtectedSheetSaysSoAndInsertsNothing()
        Dim sheet = NewSheet()
        sheet.Range("A1").Value = "title"
        sheet.Range("A2").Value = 1
        sheet.Protect()
        Using form As New ToolboxForm2()
            form.Show()
            form.TabControl1.SelectedTab = form.TabPage1
            Assert.Equal({CStr(ResourceLoader.StringResources.GetString(431312))}, DismissingMessages(AddressOf form.BTH_QD.PerformClick))
        End Using
        Assert.Equal(1.0, CDbl(sheet.Range("A2").Value))
        Assert.Null(sheet.Range("A3").Value)
    End Sub

    ''' <summary>
    ''' Exactly one picture-list window must open. It is closed at the end so later tests that look
    ''' through open forms do not find it.
    ''' </summary>
    <Fact>
    Public Sub PrimaryButtonOpensThePictureListWindow()
        Dim ribbon = CType(_fixture.Loaded.Ribbons.Single(Function(r) r.GetType().Name = "ExcelToolboxRibbon"), ExcelToolboxRibbon)
        ribbon.PrimaryButton.PerformClick()
        Dim opened = Application.OpenForms.OfType(Of OptionsForm3)().ToList()
        Assert.Single(opened)
        opened(0).Close()
    End Sub
End Class
