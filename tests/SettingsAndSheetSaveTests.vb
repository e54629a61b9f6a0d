Imports EXCEL必备工具箱

' The settings, wide-table and sheet-saving tools: the forms' jobs, run through the forms on workbooks the Excel stand-in holds.
<Collection("AddIn")>
Public Class SettingsAndSheetSaveTests
    ''' <summary>
    ''' The fixture shared by the "AddIn" collection; its App holds every workbook these tests
    ''' create and open.
    ''' </summary>
    Private ReadOnly _fixture As AddInFixture

    Public Sub New(fixture As AddInFixture)
        _fixture = fixture
    End Sub

    <Fact>
    Public Sub SaveSheetsWritesEachCheckedSheetToAWorkbookOfItsOwn()
        Dim book = _fixture.App.Workbooks.Add()
        CType(book.Worksheets(1), Excel.Worksheet).Name = "North"
        CType(book.Worksheets(1), Excel.Worksheet).Range("A1").Value = "n1"
        ' The second sheet is added after the first, so the list order North, South follows the
        ' workbook's sheet order.
        Dim south = CType(book.Worksheets.Add(After:=book.Worksheets(1)), Excel.Worksheet)
        south.Name = "South"
        south.Range("B2").Value = 42
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "part8-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Using form As New ExcelToolboxForm4()
            form.Show()
            Assert.Equal({"North", "South"}, form.CheckedListBox1.Items.Cast(Of String)().ToArray())
            ' The "check all" link's own handler.
            GetType(ExcelToolboxForm4).GetMethod("Checksw", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {form, Nothing})
            form.SaveMLtext.Text = folder
            form.NameText.Text = "Q1"
            ' Each checked sheet is saved alone as prefix_sheetname.xlsx in the chosen folder.
            form.Button1_Click(form, EventArgs.Empty)
            form.Close()
        End Using
        ' The names are sorted because the order of GetFiles is not fixed.
        Assert.Equal({"Q1_North.xlsx", "Q1_South.xlsx"}, IO.Directory.GetFiles(folder).Select(Function(f) IO.Path.GetFileName(f)).OrderBy(Function(n) n).ToArray())
        Dim saved = _fixture.App.Workbooks.Open(IO.Path.Combine(folder, "Q1_South.xlsx"))
        ' South's 42 in B2 has to survive the save, read back from the new file's first sheet.
        Assert.Equal(42.0, CDbl(CType(saved.Worksheets(1), Excel.Worksheet).Range("B2").Value))
        saved.Close(False)
        book.Close(False)
    End Sub
    <Fact>
    Public Sub WideTableFormReopensOnTheTabLastChosen()
        ' The ribbon's 二维表转一维表 button opens it (Ctrl is up).
        _fixture.Loaded.Ribbons.OfType(Of ExcelToolboxRibbon)().Single().二维表转一维表.PerformClick()
        Using form = System.Windows.Forms.Application.OpenForms.OfType(Of ExcelToolboxForm5)().Last()
            form.TabControl1.SelectedIndex = 1
            form.Close()
        End Using
        ' A freshly built form must open on tab 1, the tab chosen before the last close; setting
        ' it back to 0 leaves the default for the tests that follow.
        Using form As New ExcelToolboxForm5()
            form.Show()
            Assert.Equal(1, form.TabControl1.SelectedIndex)
            form.TabControl1.SelectedIndex = 0
            form.Close()
        End Using
    End Sub
    <Fact>
    Public Sub SettingsShowFullPathInTheWindowCaptionWhileTheBoxIsChecked()
        Dim book = _fixture.App.Workbooks.Add()
        ' The ribbon's 综合设置 (RunButton) opens it (Ctrl is up).
        _fixture.Loaded.Ribbons.OfType(Of ExcelToolboxRibbon)().Single().RunButton.PerformClick()
        Using form = System.Windows.Forms.Application.OpenForms.OfType(Of ToolboxForm38)().Last()
            form.ConfirmCheckBox.Checked = True
            ' The caption follows the box straight away: the full path while it is checked, the
            ' bare name once it is unchecked.
            Assert.Equal(book.FullName, _fixture.App.ActiveWindow.Caption)
            form.ConfirmCheckBox.Checked = False
            Assert.Equal(book.Name, _fixture.App.ActiveWindow.Caption)
            form.Close()
        End Using
        book.Close(False)
    End Sub

    <Fact>
    Public Sub RegistrationFormLetsNoKeyThrough()
        Using form As New RegistrationForm()
            form.Show()
            ' A made-up key; after Button3, both the stored code and the user name must still be
            ' empty.
            form.KeyTextBox.Text = "0000-1111-2222-3333"
            form.Button3.PerformClick()
            form.Close()
        End Using
        Assert.Equal("", ExcelTools.ExcelHelper.RegistrationCode)
        Assert.Equal("", ExcelTools.ExcelHelper.RegisteredUser)
    End Sub
End Class
