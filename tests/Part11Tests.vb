Imports EXCEL必备工具箱
Imports System.Windows.Forms

' Part 7 (issue 11): each form's job through the form's own handlers.
<Collection("AddIn")>
Public Class Part11Tests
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
        Assert.Equal("127.0.0.1", ExcelTools.ExcelHelper.GetLocalizedText(ResourceLoader.StringResources.GetString(385826)))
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
        ExcelTools.ExcelHelper.ShowMessage("FolderCreatePath", folder)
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
End Class
