' The 导出图片 window's layout, which no file held: a plain InitializeComponent creating the controls its
' files declare (and RPTTP, which they use), the accessors its handlers call, and its wiring.
Partial Public Class ToolboxForm5

    ''' <summary>
    ''' RPTTP is created in InitializeComponent and placed in GroupBox2 with PrimaryRadio and
    ''' SecondaryRadio, so the three share one container and checking one unchecks the others; its
    ''' CheckedChanged shares OnRadioStateChanged with PrimaryRadio.
    ''' </summary>
    Friend WithEvents RPTTP As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' InitializeComponent has to run before the AddHandler lines, because each control field is
    ''' Nothing until it is created, and AddHandler on a Nothing control throws a
    ''' NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf OnFormLoad
        AddHandler FormClosing, AddressOf OnFormClosing
        AddHandler TabControl1.SelectedIndexChanged, AddressOf OnOkClick
        AddHandler PrimaryRadio.CheckedChanged, AddressOf OnRadioStateChanged
        AddHandler RPTTP.CheckedChanged, AddressOf OnRadioStateChanged
        AddHandler RadioFold.CheckedChanged, AddressOf OnOptionsLoaded
        ' CheckedChanged fires both when GJ_R7 gains its check and when it loses it, so
        ' ValidateAndWarn also runs when another radio in GJ_GroupBox1 takes the check from GJ_R7.
        AddHandler GJ_R7.CheckedChanged, AddressOf ValidateAndWarn
        AddHandler Button2.Click, AddressOf OnCenterFormClick
        AddHandler Button3.Click, AddressOf OnShowHelpClick
        AddHandler Button4.Click, AddressOf OnExportClick
        AddHandler Button5.Click, AddressOf OnRecenterFormClick
        AddHandler Button6.Click, AddressOf OnHelpLinkClicked
        AddHandler LinkLabel1.LinkClicked, AddressOf OnHintLinkClicked
        AddHandler LinkLabel2.LinkClicked, AddressOf OnLinkLabelInfoClicked
        AddHandler GJ_Button1.Click, AddressOf ExportPicturesFromWorkbook
        AddHandler GJ_Button2.Click, AddressOf OnRefreshClick
        AddHandler GJ_LinkLabel1.LinkClicked, AddressOf GJ_fuzh1_LinkClicked
    End Sub

    Private Sub InitializeComponent()
        Components = New System.ComponentModel.Container()
        Radiofiles = New RadioButton With {.Name = "Radiofiles", .Text = "Radiofiles"}
        Czml = New CheckBox With {.Name = "Czml", .Text = "Czml"}
        LinkLabel2 = New LinkLabel With {.Name = "LinkLabel2", .Text = "LinkLabel2"}
        PLfdbl = New NumericUpDown With {.Name = "PLfdbl"}
        Label6 = New Label With {.Name = "Label6"}
        Label7 = New Label With {.Name = "Label7"}
        Button4 = New Button With {.Name = "Button4", .Text = "Button4"}
        Button5 = New Button With {.Name = "Button5", .Text = "Button5"}
        Button6 = New Button With {.Name = "Button6", .Text = "Button6"}
        ProgressBar2 = New ProgressBar With {.Name = "ProgressBar2"}
        TabPage3 = New TabPage With {.Name = "TabPage3", .Text = "TabPage3"}
        GJ_GroupBox2 = New GroupBox With {.Name = "GJ_GroupBox2", .Text = "GJ_GroupBox2"}
        Label9 = New Label With {.Name = "Label9"}
        GJ_ComboBox1 = New ComboBox With {.Name = "GJ_ComboBox1"}
        OptionRadio = New RadioButton With {.Name = "OptionRadio", .Text = "OptionRadio"}
        GJ_MC1 = New RadioButton With {.Name = "GJ_MC1", .Text = "GJ_MC1"}
        GJ_GroupBox1 = New GroupBox With {.Name = "GJ_GroupBox1", .Text = "GJ_GroupBox1"}
        GJ_R7 = New RadioButton With {.Name = "GJ_R7", .Text = "GJ_R7"}
        GJ_R6 = New RadioButton With {.Name = "GJ_R6", .Text = "GJ_R6"}
        GJ_ZML = New CheckBox With {.Name = "GJ_ZML", .Text = "GJ_ZML"}
        Label10 = New Label With {.Name = "Label10"}
        GJ_HasSheetName = New CheckBox With {.Name = "GJ_HasSheetName", .Text = "GJ_HasSheetName"}
        GJ_HasFNname = New CheckBox With {.Name = "GJ_HasFNname", .Text = "GJ_HasFNname"}
        GJ_GroupBox3 = New GroupBox With {.Name = "GJ_GroupBox3", .Text = "GJ_GroupBox3"}
        Label11 = New Label With {.Name = "Label11"}
        GJ_Button1 = New Button With {.Name = "GJ_Button1", .Text = "GJ_Button1"}
        GJ_Button2 = New Button With {.Name = "GJ_Button2", .Text = "GJ_Button2"}
        GJ_Button3 = New Button With {.Name = "GJ_Button3", .Text = "GJ_Button3"}
        Label12 = New Label With {.Name = "Label12"}
        GJ_LinkLabel1 = New LinkLabel With {.Name = "GJ_LinkLabel1", .Text = "GJ_LinkLabel1"}
        Label13 = New Label With {.Name = "Label13"}
        Label14 = New Label With {.Name = "Label14"}
        GJ_ProgressBar1 = New ProgressBar With {.Name = "GJ_ProgressBar1"}
        GJ_R5 = New RadioButton With {.Name = "GJ_R5", .Text = "GJ_R5"}
        GJ_R4 = New RadioButton With {.Name = "GJ_R4", .Text = "GJ_R4"}
        EighthLabel = New Label With {.Name = "EighthLabel"}
        FifteenthLabel = New Label With {.Name = "FifteenthLabel"}
        SixteenthLabel = New Label With {.Name = "SixteenthLabel"}
        EighteenthLabel = New Label With {.Name = "EighteenthLabel"}
        NineteenthLabel = New Label With {.Name = "NineteenthLabel"}
        TwentiethLabel = New Label With {.Name = "TwentiethLabel"}
        ExtraR1Option = New RadioButton With {.Name = "ExtraR1Option", .Text = "ExtraR1Option"}
        ExtraR3Option = New RadioButton With {.Name = "ExtraR3Option", .Text = "ExtraR3Option"}
        ExtraR2Option = New RadioButton With {.Name = "ExtraR2Option", .Text = "ExtraR2Option"}
        ThirdLinkLabel = New LinkLabel With {.Name = "ThirdLinkLabel", .Text = "ThirdLinkLabel"}
        Label8 = New Label With {.Name = "Label8"}
        Label15 = New Label With {.Name = "Label15"}
        Label16 = New Label With {.Name = "Label16"}
        Label18 = New Label With {.Name = "Label18"}
        Label19 = New Label With {.Name = "Label19"}
        Label20 = New Label With {.Name = "Label20"}
        Frame2 = New GroupBox With {.Name = "Frame2", .Text = "Frame2"}
        FormatOption3 = New RadioButton With {.Name = "FormatOption3", .Text = "FormatOption3"}
        FormatOption2 = New RadioButton With {.Name = "FormatOption2", .Text = "FormatOption2"}
        FormatOption1 = New RadioButton With {.Name = "FormatOption1", .Text = "FormatOption1"}
        Button1 = New Button With {.Name = "Button1", .Text = "Button1"}
        Button2 = New Button With {.Name = "Button2", .Text = "Button2"}
        Button3 = New Button With {.Name = "Button3", .Text = "Button3"}
        GroupBox1 = New GroupBox With {.Name = "GroupBox1", .Text = "GroupBox1"}
        ModeOption3 = New RadioButton With {.Name = "ModeOption3", .Text = "ModeOption3"}
        ModeOption2 = New RadioButton With {.Name = "ModeOption2", .Text = "ModeOption2"}
        ModeOption0 = New RadioButton With {.Name = "ModeOption0", .Text = "ModeOption0"}
        Label1 = New Label With {.Name = "Label1"}
        ModeOption5 = New RadioButton With {.Name = "ModeOption5", .Text = "ModeOption5"}
        ModeOption4 = New RadioButton With {.Name = "ModeOption4", .Text = "ModeOption4"}
        ModeOption1 = New RadioButton With {.Name = "ModeOption1", .Text = "ModeOption1"}
        CheckBox1 = New CheckBox With {.Name = "CheckBox1", .Text = "CheckBox1"}
        GroupBox2 = New GroupBox With {.Name = "GroupBox2", .Text = "GroupBox2"}
        PrimaryRadio = New RadioButton With {.Name = "PrimaryRadio", .Text = "PrimaryRadio"}
        SecondaryRadio = New RadioButton With {.Name = "SecondaryRadio", .Text = "SecondaryRadio"}
        ProgressBar1 = New ProgressBar With {.Name = "ProgressBar1"}
        Label2 = New Label With {.Name = "Label2"}
        Label3 = New Label With {.Name = "Label3"}
        Label4 = New Label With {.Name = "Label4"}
        Label5 = New Label With {.Name = "Label5"}
        ColumnCountInput = New NumericUpDown With {.Name = "ColumnCountInput"}
        LinkLabel1 = New LinkLabel With {.Name = "LinkLabel1", .Text = "LinkLabel1"}
        TabControl1 = New TabControl With {.Name = "TabControl1"}
        TabPage1 = New TabPage With {.Name = "TabPage1", .Text = "TabPage1"}
        TabPage2 = New TabPage With {.Name = "TabPage2", .Text = "TabPage2"}
        GroupBox4 = New GroupBox With {.Name = "GroupBox4", .Text = "GroupBox4"}
        HasSheetName = New CheckBox With {.Name = "HasSheetName", .Text = "HasSheetName"}
        HasFNname = New CheckBox With {.Name = "HasFNname", .Text = "HasFNname"}
        GroupBox3 = New GroupBox With {.Name = "GroupBox3", .Text = "GroupBox3"}
        PositionOption1 = New RadioButton With {.Name = "PositionOption1", .Text = "PositionOption1"}
        PositionOption5 = New RadioButton With {.Name = "PositionOption5", .Text = "PositionOption5"}
        PositionOption4 = New RadioButton With {.Name = "PositionOption4", .Text = "PositionOption4"}
        PositionOption3 = New RadioButton With {.Name = "PositionOption3", .Text = "PositionOption3"}
        PositionOption2 = New RadioButton With {.Name = "PositionOption2", .Text = "PositionOption2"}
        PositionOption0 = New RadioButton With {.Name = "PositionOption0", .Text = "PositionOption0"}
        GroupBox6 = New GroupBox With {.Name = "GroupBox6", .Text = "GroupBox6"}
        Label17 = New Label With {.Name = "Label17"}
        RadioFold = New RadioButton With {.Name = "RadioFold", .Text = "RadioFold"}
        GJ_Cover = New CheckBox With {.Name = "GJ_Cover", .Text = "GJ_Cover"}
        GJ_R1 = New RadioButton With {.Name = "GJ_R1", .Text = "GJ_R1"}
        GJ_R3 = New RadioButton With {.Name = "GJ_R3", .Text = "GJ_R3"}
        GJ_R2 = New RadioButton With {.Name = "GJ_R2", .Text = "GJ_R2"}
        LinkLabel3 = New LinkLabel With {.Name = "LinkLabel3", .Text = "LinkLabel3"}
        RPTTP = New RadioButton With {.Name = "RPTTP", .Text = "RPTTP"}
        PlaceInRows(Frame2, 570, FormatOption1, FormatOption2, FormatOption3)
        PlaceInRows(GroupBox1, 570, ModeOption0, ModeOption1, ModeOption2, ModeOption3, ModeOption4, ModeOption5, Label1, ColumnCountInput)
        PlaceInRows(GroupBox2, 570, PrimaryRadio, SecondaryRadio, RPTTP)
        PlaceInRows(GroupBox6, 570, RadioFold, Radiofiles, Czml, Label17)
        PlaceInRows(GroupBox3, 570, PositionOption0, PositionOption1, PositionOption2, PositionOption3, PositionOption4, PositionOption5)
        PlaceInRows(GroupBox4, 570, HasFNname, HasSheetName)
        PlaceInRows(GJ_GroupBox1, 570, GJ_R1, GJ_R2, GJ_R3, GJ_R4, GJ_R5, ExtraR1Option, ExtraR2Option, ExtraR3Option, GJ_R6, GJ_R7, GJ_ZML)
        PlaceInRows(GJ_GroupBox2, 570, GJ_MC1, OptionRadio, Label9, GJ_ComboBox1)
        PlaceInRows(GJ_GroupBox3, 570, GJ_HasFNname, GJ_HasSheetName, GJ_Cover)
        PlaceInRows(TabPage1, 570, Frame2, GroupBox1, GroupBox2, CheckBox1, Label2, Label3, Label4, Label5, Label6, Label7, PLfdbl, LinkLabel1, ProgressBar1, Button1, Button2, Button3)
        PlaceInRows(TabPage2, 570, GroupBox6, GroupBox3, GroupBox4, Label8, Label15, Label16, Label18, Label19, Label20, EighthLabel, FifteenthLabel, SixteenthLabel, EighteenthLabel, NineteenthLabel, TwentiethLabel, LinkLabel2, ProgressBar2, Button4, Button5, Button6)
        PlaceInRows(TabPage3, 570, GJ_GroupBox1, GJ_GroupBox2, GJ_GroupBox3, Label10, Label11, Label12, Label13, Label14, GJ_LinkLabel1, LinkLabel3, ThirdLinkLabel, GJ_ProgressBar1, GJ_Button1, GJ_Button2, GJ_Button3)
        ' The name offsets the 导出图片 tab tells apart by index, under the hidden texts it uses for them.
        GJ_ComboBox1.Items.AddRange(New Object() {GetIndexedItem(57390), GetIndexedItem(57400), GetIndexedItem(57412), GetIndexedItem(57426), GetIndexedItem(57434)})
        TabControl1.TabPages.AddRange(New TabPage() {TabPage1, TabPage2, TabPage3})
        TabControl1.SetBounds(6, 6, 600, 500)
        Controls.Add(TabControl1)
        ClientSize = New Size(612, 512)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        Text = ExcelTools.ExcelHelper.msgTitle
    End Sub

    ''' <summary>Only pictures are exported.</summary>
    Private Shared Function IsExportableShape(ByVal shape As Excel.Shape) As Boolean
        ' Only msoPicture passes, so charts, text boxes and linked pictures (msoLinkedPicture, a
        ' separate type) all return False.
        Return shape.Type = Microsoft.Office.Core.MsoShapeType.msoPicture
    End Function

    ''' <summary>Saves the shape's picture in the folder as the numbered file (after the current prefix) of the
    ''' chosen type; an empty type keeps PNG.</summary>
    Private Sub CopyShapeToFile(ByVal fileType As String, ByVal shape As Excel.Shape, ByVal folder As String, ByVal number As Integer, ByRef target As Excel.Range)
        ' CopyPicture puts the shape on the system clipboard and replaces whatever the user had
        ' there, and the image is then read back from it.
        shape.CopyPicture()
        Dim image = Clipboard.GetImage()
        ' If the clipboard holds no image, no file is written and that number is skipped silently.
        If image Is Nothing Then Return
        ' The type is appended as given, so it must include its dot; _currentText "pic", number 3
        ' and ".jpg" give "pic3.jpg".
        Dim extension As String = If(fileType = "", ".png", fileType)
        image.Save(IO.Path.Combine(folder, _currentText & number & extension))
        image.Dispose()
    End Sub

    ''' <summary>A cell of a sheet in the workbook's package, by row and column.</summary>
    Private Shared Function GetXmlCellValue(ByVal book As xmlClass, ByVal sheetFile As String, ByVal row As Integer, ByVal column As Integer) As Object
        ' The reference is the column letters followed by the row, so the letters "C" and row 5
        ' give "C5".
        Return book.GetValue(sheetFile, ExcelTools.ExcelHelper.ColumnNumberToLetters(column) & row)
    End Function

    ''' <summary>
    ''' These shared accessors take a form instance, so shared code can reach that instance's
    ''' controls.
    ''' </summary>
    Private Shared Function GetP1(ByVal form As ToolboxForm5) As RadioButton
        Return form.PositionOption1
    End Function

    Private Shared Function GetP3(ByVal form As ToolboxForm5) As RadioButton
        Return form.PositionOption3
    End Function

    Private Shared Function GetProgressBar2(ByVal form As ToolboxForm5) As ProgressBar
        Return form.ProgressBar2
    End Function

    Private Shared Function GetHasFNname(ByVal form As ToolboxForm5) As CheckBox
        Return form.HasFNname
    End Function

    Private Shared Function GetHasSheetName(ByVal form As ToolboxForm5) As CheckBox
        Return form.HasSheetName
    End Function
End Class
