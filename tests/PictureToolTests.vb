Imports System.Windows.Forms
Imports Microsoft.Office.Tools.Ribbon
Imports EXCEL必备工具箱

' The picture tools: the 导入图片 options window, the picture-insert window it opens, and About.
<Collection("AddIn")>
Public Class PictureToolTests
    ''' <summary>
    ''' The fixture shared by the "AddIn" collection; it holds Excel (App) and the loaded add-in
    ''' whose ribbon the tests click.
    ''' </summary>
    Private ReadOnly _fixture As AddInFixture

    Public Sub New(fixture As AddInFixture)
        _fixture = fixture
    End Sub

    ''' <summary>
    ''' Looks for the clickable control with this Name in every group of every tab of the
    ''' ExcelToolboxRibbon and clicks it. Single throws if the ribbon or the control is missing or
    ''' appears twice, which fails the test.
    ''' </summary>
    Private Sub Click(name As String)
        Dim ribbon = _fixture.Loaded.Ribbons.Single(Function(r) r.GetType().Name = "ExcelToolboxRibbon")
        ribbon.Tabs.SelectMany(Function(t) t.Groups).SelectMany(Function(g) g.Items).OfType(Of RibbonClickable)().Single(Function(c) c.Name = name).PerformClick()
    End Sub

    Private Function ClickDrtp() As ExcelToolboxForm13
        Click("DRTP")
        ' Last takes the most recently opened ExcelToolboxForm13, so an older window of the same
        ' type is not picked.
        Return Application.OpenForms.OfType(Of ExcelToolboxForm13)().Last()
    End Function

    <Fact>
    Public Sub ImportPicturesButtonOpensOptionsThatAreKeptAndHandsOnToTheInsertWindow()
        Dim options = ClickDrtp()
        options.DRTP_chkCM.Checked = True
        options.DRTP_ZBDR.Checked = True
        ' Each tick is written to its setting at once: a checked box stores "1", an unchecked one
        ' stores an empty text, with no save step in between.
        Assert.Equal("1", ExcelTools.ExcelHelper.ReadSetting("复选名称"))
        Assert.Equal("1", ExcelTools.ExcelHelper.ReadSetting("转置区域"))
        options.DRTP_chkCM.Checked = False
        Assert.Equal("", ExcelTools.ExcelHelper.ReadSetting("复选名称"))

        ' Command1 opens the insert window and hides the options window rather than closing it.
        options.Command1.PerformClick()
        Dim insert = Application.OpenForms.OfType(Of ImageInsertForm)().Last()
        Assert.False(options.Visible)
        insert.Button2.PerformClick()
        ' Button2 stores the box's text under a key made of its parent control's name followed by
        ' ".SheetNameTextBox".
        Assert.Equal(insert.SheetNameTextBox.Text, ExcelTools.ExcelHelper.ReadSetting(insert.SheetNameTextBox.Parent.Name & ".SheetNameTextBox"))
        insert.Close()
        options.Close()
    End Sub

    ''' <summary>A new temporary folder holding a blank picture, logo.png; answers the picture's path.</summary>
    Private Shared Function NewFolderWithPicture() As String
        ' A GUID in the folder name keeps each call's files apart.
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "drtp-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim picture = IO.Path.Combine(folder, "logo.png")
        ' A blank 96 × 48 bitmap saved as PNG gives the insert window a readable picture file.
        Using bitmap As New Drawing.Bitmap(96, 48)
            bitmap.Save(picture, Drawing.Imaging.ImageFormat.Png)
        End Using
        Return picture
    End Function

    ' The insert window's job: "..." picks the target cell (Excel's InputBox), 选择工作表图片 and 开始 ask
    ' for the picture and the workbooks in file dialogs, and 开始 puts the picture at that cell of each
    ' workbook's first sheet.
    <Fact>
    Public Sub InsertWindowPutsThePictureAtThePickedCellOfTheChosenWorkbook()
        Dim picture = NewFolderWithPicture()
        Dim folder = IO.Path.GetDirectoryName(picture)
        Dim book = _fixture.App.Workbooks.Add()
        ' The workbook is saved so that it has a path the file dialog can answer with.
        book.SaveAs(IO.Path.Combine(folder, "target.xlsx"))
        Dim sheet = CType(book.Worksheets(1), Excel.Worksheet)
        Using insert As New ImageInsertForm()
            insert.Show()
            ' Button4's InputBox returns B2, and the box then shows that cell's address.
            _fixture.App.InputBoxAnswers.Enqueue(sheet.Range("B2"))
            insert.Button4.PerformClick()
            Assert.Equal("B2", insert.SheetNameTextBox.Text)
            ' The picture file dialog opened by Button5 is answered with the new picture's path.
            AnsweringFileDialogs(Sub() insert.Button5.PerformClick(), picture)
            Dim messages = DismissingMessages(Sub() AnsweringFileDialogs(Sub() insert.Button1.PerformClick(), book.FullName))
            ' One picked workbook with one picture gives exactly one message, the count of
            ' inserted pictures.
            Assert.Equal({"共插入了1张图片。"}, messages)
        End Using
        Dim inserted = sheet.Shapes.Item(1)
        ' Left and Top are compared as Doubles, so the picture's top-left corner must sit exactly
        ' on B2's.
        Assert.Equal({CDbl(sheet.Range("B2").Left), CDbl(sheet.Range("B2").Top)}, {CDbl(inserted.Left), CDbl(inserted.Top)})
        book.Close(False)
    End Sub

    ' A target cell typed in the box that is no address fails the run: the error is shown, Excel and
    ' the window are given back, and the workbook the run opened is closed.
    <Fact>
    Public Sub InsertWindowGivesEverythingBackWhenTheTargetCellIsNoAddress()
        Dim picture = NewFolderWithPicture()
        Dim folder = IO.Path.GetDirectoryName(picture)
        Dim book = _fixture.App.Workbooks.Add()
        Dim path = IO.Path.Combine(folder, "target.xlsx")
        book.SaveAs(path)
        ' The workbook is closed so the run must open it itself, which lets the last check see
        ' whether the run closed it again.
        book.Close(False)
        Using insert As New ImageInsertForm()
            insert.Show()
            insert.SheetNameTextBox.Text = "no address"
            AnsweringFileDialogs(Sub() insert.Button5.PerformClick(), picture)
            Dim messages = DismissingMessages(Sub() AnsweringFileDialogs(Sub() insert.Button1.PerformClick(), path))
            ' The single message must quote the bad text, so the user can see what failed.
            Assert.Contains("no address", messages.Single())
            Assert.True(_fixture.App.ScreenUpdating)
            Assert.True(insert.Button1.Enabled AndAlso insert.GroupBox1.Enabled)
            Assert.DoesNotContain("target.xlsx", ExcelTools.ExcelHelper.GetWorkbookNames())
        End Using
    End Sub

    <Fact>
    Public Sub ANegativeMarginIsKeptAsEmpty()
        Dim options = ClickDrtp()
        ' The setting's key is read from resource 478974 rather than written out here.
        Dim key = CStr(ExcelTools.ExcelHelper.GetResourceString(478974))
        options.tLeftRightBlank.Text = "4"
        Assert.Equal("4", ExcelTools.ExcelHelper.ReadSetting(key))
        options.tLeftRightBlank.Text = "-3"
        ' A negative margin is stored as an empty text rather than as "-3".
        Assert.Equal("", ExcelTools.ExcelHelper.ReadSetting(key))
        options.Close()
    End Sub

    <Fact>
    Public Sub TheAboutButtonShowsTheRegisterCaptionAndTheFirstOptionWithNoFolderKept()
        ' Clearing the kept folder is what the assertion on Label6 depends on.
        ExcelTools.ExcelHelper.SourceFolder = ""
        Click("GeneralButton")
        Dim about = Application.OpenForms.OfType(Of About)().Last()
        ' The register caption is the text of resource 502150.
        Assert.Equal(CStr(ExcelTools.ExcelHelper.GetResourceString(502150)), about.ZCHE.Text)
        Assert.True(about.RadioButton1.Checked)
        Assert.False(about.Label6.Visible)
        about.Close()
    End Sub

    <Fact>
    Public Sub TheExportPicturesWindowReopensOnTheLastTabAndOffersSubfoldersOnlyForAFolder()
        Click("Button47")
        Dim export = Application.OpenForms.OfType(Of ToolboxForm5)().Last()
        export.TabControl1.SelectedIndex = 2
        export.RadioFold.Checked = True
        ' Czml is enabled only while RadioFold is checked, and disabled again once Radiofiles
        ' takes its place.
        Assert.True(export.Czml.Enabled)
        export.Radiofiles.Checked = True
        export.RadioFold.Checked = False
        Assert.False(export.Czml.Enabled)
        export.Close()
        Click("Button47")
        Dim again = Application.OpenForms.OfType(Of ToolboxForm5)().Last()
        ' A different form instance shows that the reopened tab comes from a remembered setting
        ' and not from the same window.
        Assert.NotSame(export, again)
        Assert.Equal(2, again.TabControl1.SelectedIndex)
        again.Close()
    End Sub

    <Fact>
    Public Sub CharacterToolRemovesNoKindTheHiddenPatternsNameAndKeepsTheTextToTheRight()
        Dim book = _fixture.App.Workbooks.Add()
        Dim sheet = CType(book.Worksheets(1), Excel.Worksheet)
        sheet.Range("A1").Value = "ab12"
        sheet.Range("A2").Value = "c3d4"
        ' The tool works on the current selection, so A1:A2 is selected first.
        sheet.Range("A1:A2").Select()
        Using form As New ExcelToolboxForm17()
            form.Show()
            form.TabControl1.SelectedIndex = 0
            ' 去除 into the next column: the kind's pattern is hidden here, so no character is removed.
            form.RadioButton7.Checked = True
            form.RadioOption2.Checked = True
            form.Button1.PerformClick()
            ' Nothing is removed, so the next column receives each text unchanged.
            Assert.Equal("ab12", CStr(sheet.Range("B1").Value))
            Assert.Equal("c3d4", CStr(sheet.Range("B2").Value))
            ' 取出 in place keeps only matched characters: none.
            form.RadioButton6.Checked = True
            form.RadioOption1.Checked = True
            form.Button1.PerformClick()
            ' Nothing matches, so keeping only matched characters in place leaves A1 empty.
            Assert.Null(sheet.Range("A1").Value)
            form.Close()
        End Using
        book.Close(False)
    End Sub

    <Fact>
    Public Sub CharacterToolGoesOnPastABlankCellOfTheSelection()
        Dim book = _fixture.App.Workbooks.Add()
        Dim sheet = CType(book.Worksheets(1), Excel.Worksheet)
        sheet.Range("A1").Value = "ab12"
        ' A2 stays blank, so the selection has a gap between two filled cells.
        sheet.Range("A3").Value = "c3d4"
        sheet.Range("A1:A3").Select()
        Using form As New ExcelToolboxForm17()
            form.Show()
            form.TabControl1.SelectedIndex = 0
            form.RadioButton7.Checked = True
            form.RadioOption2.Checked = True
            ' No message means the blank cell raised no error, and B3 shows the run went on to A3.
            Assert.Empty(DismissingMessages(Sub() form.Button1.PerformClick()))
            Assert.Equal("c3d4", CStr(sheet.Range("B3").Value))
            form.Close()
        End Using
        book.Close(False)
    End Sub

    <Fact>
    Public Sub AClickOnTheScreenshotGivesTheCharacterToolItsColourAndKeepsIt()
        Using form As New ExcelToolboxForm17(), capture As New 截图窗体(), shot As New Drawing.Bitmap(20, 20)
            ' A single blue pixel at (5, 6) of a 20 × 20 shot is the colour the click should pick.
            shot.SetPixel(5, 6, Drawing.Color.Blue)
            capture.Instance(form)
            capture.SetImage(shot)
            ' OnMouseClick is protected on Control, so it is called by reflection to simulate a
            ' left click at (5, 6), the blue pixel.
            GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(capture, {New MouseEventArgs(MouseButtons.Left, 1, 5, 6, 0)})
            Assert.Equal(Drawing.Color.Blue.ToArgb(), form.PictureBox1.BackColor.ToArgb())
            ' The picked colour is stored as its ARGB number in text, under the key read from
            ' resource 336714.
            Assert.Equal(CStr(Drawing.Color.Blue.ToArgb()), ExcelTools.ExcelHelper.ReadSetting(ResourceStrings.StringTable.GetString(336714)))
        End Using
    End Sub
    <Fact>
    Public Sub TheWsjtButtonOpensTheCaptureWindowWhoseCloseButtonClosesIt()
        Click("WsjtButton")
        Dim capture = Application.OpenForms.OfType(Of MainForm6)().Last()
        ' The window that opens is a MainForm6 whose Name is "WSJT".
        Assert.Equal("WSJT", capture.Name)
        capture.Button2.PerformClick()
        ' After Button2 no MainForm6 is left open.
        Assert.Empty(Application.OpenForms.OfType(Of MainForm6)())
    End Sub
    <Fact>
    Public Sub TheQrCodeButtonOpensTheCodeWindowWhoseClearButtonEmptiesThePreviewAndTheSearch()
        Click("QrCodeButton")
        Dim codes = Application.OpenForms.OfType(Of QrBarcodeForm)().Last()
        codes.PreviewPictureBox.Image = New Drawing.Bitmap(4, 4)
        codes.SearchTextBox.Text = "12345"
        ' Button10 must clear both the preview image and the search text.
        codes.Button10.PerformClick()
        Assert.Null(codes.PreviewPictureBox.Image)
        Assert.Equal("", codes.SearchTextBox.Text)
        codes.Button14.PerformClick()
        ' Button14 closes the code window, leaving none open.
        Assert.Empty(Application.OpenForms.OfType(Of QrBarcodeForm)())
    End Sub
End Class
