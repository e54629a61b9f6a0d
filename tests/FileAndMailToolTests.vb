Imports EXCEL必备工具箱
Imports System.Windows.Forms

' The file, mail and print tools: each form's job through the form's own handlers.
<Collection("AddIn")>
Public Class FileAndMailToolTests
    Private ReadOnly _fixture As AddInFixture

    Public Sub New(fixture As AddInFixture)
        _fixture = fixture
    End Sub

    <Fact>
    Public Sub MailSetupKeepsTheSettingsAndShowsThemAgain()
        ' The ribbon's 邮件设置 (YJSZ) button opens it (Ctrl is up).
        Dim ribbon = _fixture.Loaded.Ribbons.OfType(Of ExcelToolboxRibbon)().Single()
        ribbon.YJSZ.PerformClick()
        Dim form = Application.OpenForms.OfType(Of MailSetup)().Last()
        form.server.Text = " 127.0.0.1 "
        form.PORT.Text = "2525"
        form.UserName.Text = "user"
        form.Password.Text = " secret "
        form.SSL.Checked = True
        form.RequireAuth.Checked = False
        form.Command1.PerformClick()
        Assert.True(form.IsDisposed)

        Dim again As New MailSetup()
        again.Show()
        Assert.Equal("127.0.0.1", again.server.Text)
        Assert.Equal("2525", again.PORT.Text)
        Assert.Equal(" secret ", again.Password.Text)
        Assert.True(again.SSL.Checked)
        Assert.False(again.RequireAuth.Checked)
        ' Cancel keeps what was saved: nothing typed here reaches the settings.
        again.server.Text = "other"
        again.Command2.PerformClick()
        Assert.Equal("127.0.0.1", ExcelTools.ExcelHelper.ReadSetting(ResourceLoader.StringResources.GetString(385826)))
    End Sub

    <Theory>
    <InlineData("91350100m000100y43", "91350100M000100Y43")>
    <InlineData("91350100M000100Y44", "校验码错误，应为3")>
    <InlineData("9135010", "代码长度不是18位")>
    Public Sub OrgNameLookupChecksTheCreditCode(code As String, expected As String)
        Dim form As New OrgNameLookupForm()
        form.Show()
        form.Text1.Text = code
        form.Command1.PerformClick()
        Assert.Equal(expected, form.Text2.Text)
        form.Close()
    End Sub
    <Fact>
    Public Sub FolderButtonOpensMainForm4OnTheSavedFolder()
        ' 导入并分编号生成文件夹 opens MainForm4, which shows the last folder used while it exists.
        Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "part11-folders")).FullName
        ExcelTools.ExcelHelper.WriteSetting("FolderCreatePath", folder)
        Dim ribbon = _fixture.Loaded.Ribbons.OfType(Of ExcelToolboxRibbon)().Single()
        ribbon.FormatButton2.PerformClick()
        Dim form = Application.OpenForms.OfType(Of MainForm4)().Last()
        Assert.Equal(folder, form.PathTextBox.Text)
        form.Close()
    End Sub
    <Fact>
    Public Sub MergeToolStopsAtTheRegistrationFormWhenUnregistered()
        ' 文件合并 (SplitButton) opens MergeToolForm; its merge stops behind the registration check.
        Dim book = _fixture.App.Workbooks.Add()
        Dim sheets = book.Sheets.Count
        Dim ribbon = _fixture.Loaded.Ribbons.OfType(Of ExcelToolboxRibbon)().Single()
        ribbon.SplitButton.PerformClick()
        Dim form = Application.OpenForms.OfType(Of MergeToolForm)().Last()
        form.Command1.PerformClick()
        Assert.True(form.IsDisposed)
        Dim prompt = Application.OpenForms.OfType(Of RegistrationForm)().Last()
        prompt.Close()
        Assert.Equal(sheets, book.Sheets.Count)
        book.Close(False)
    End Sub
    <Fact>
    Public Sub ImageDownloadStopsAtTheRegistrationFormWhenUnregistered()
        ' The download (Button3) stops behind the registration check before any address is read.
        Dim book = _fixture.App.Workbooks.Add()
        Dim sheet = CType(book.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)
        sheet.Range("A1").Value = "file:///nonexistent/a.png"
        sheet.Range("A1").Select()
        Dim form As New ImageDownloadForm()
        form.Show()
        form.Button3.PerformClick()
        Assert.True(form.IsDisposed)
        Application.OpenForms.OfType(Of RegistrationForm)().Last().Close()
        Assert.Equal(0, sheet.Shapes.Count)
        book.Close(False)
    End Sub
    <Fact>
    Public Sub MainForm2SplitsTheRowsIntoSectionsSideBySide()
        ' 分栏换行's 执行 (FlButton): rows 2 to 21, five rows a page, two sections of three columns,
        ' on a copy of the sheet turned to values, with the header repeated on each page.
        Dim book = _fixture.App.Workbooks.Add()
        Dim sheet = CType(book.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)
        sheet.Range("A1:C1").Value = New Object(,) {{"编号", "名称", "数量"}}
        For i = 1 To 20
            sheet.Cells(i + 1, 1).Value = i
            sheet.Cells(i + 1, 2).Value = "项目" & i
            sheet.Cells(i + 1, 3).Value = i * 10
        Next
        Dim form As New MainForm2()
        form.Show()
        form.SectionCountSpin.Value = 2
        form.ColumnCountSpin.Value = 3
        form.PerPageRowsSpin.Value = 5
        form.YL_StartH.Value = 2
        form.YL_LastH.Value = 21
        form.PrintTitleCheck.Checked = False
        form.FlButton.PerformClick()
        Assert.True(form.IsDisposed)
        Assert.Equal(2, book.Sheets.Count)
        Dim copy = CType(book.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)
        Assert.Equal("数量", copy.Range("F1").Value)
        Assert.Equal(1.0, copy.Range("A2").Value)
        Assert.Equal(6.0, copy.Range("D2").Value)
        Assert.Equal("项目10", copy.Range("E6").Value)
        Assert.Equal("编号", copy.Range("A7").Value)
        Assert.Equal(11.0, copy.Range("A8").Value)
        Assert.Equal(200.0, copy.Range("F12").Value)
        ' 20 rows fill exactly two pages, so no third page gets a header copy.
        Assert.Null(copy.Range("A13").Value)
        Assert.Equal(20.0, sheet.Range("A21").Value)
        book.Close(False)
    End Sub
End Class
