' The batch options window's layout, which no file held: a plain InitializeComponent creating the
' controls its files declare (and ResultTextBox, which they use), and its wiring. Button3 stays
' unwired: the batch job it would start stands in no file.
Partial Public Class BatchOptionsForm

    ''' <summary>
    ''' BrowseFolderClick writes the chosen folder here.
    ''' </summary>
    Friend WithEvents ResultTextBox As System.Windows.Forms.TextBox

    ''' <summary>
    ''' InitializeComponent has to run first. Until it does, the control fields are Nothing, and
    ''' AddHandler on their events would throw.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf RefreshSelection
        AddHandler FormClosing, AddressOf HandleFormClosing
        AddHandler Button1.Click, AddressOf BrowseFolderClick
        AddHandler Button2.Click, AddressOf RunSelectedAction
        AddHandler Button4.Click, AddressOf OnLayoutRequested
        AddHandler Button5.Click, AddressOf ApplyBinderCommand
        ' All three option radios share HandleLoad, so NewValueTextBox's visibility follows
        ' whichever one is checked.
        AddHandler OptionOneRadio.CheckedChanged, AddressOf HandleLoad
        AddHandler SecondOptionRadio.CheckedChanged, AddressOf HandleLoad
        AddHandler OptionThreeRadio.CheckedChanged, AddressOf HandleLoad
        AddHandler GZB_SH_NameText.Enter, AddressOf EnableOption2
        AddHandler TextBox1.Enter, AddressOf EnableOption3
        AddHandler TextBox1.TextChanged, AddressOf EnableOption3Default
        AddHandler RadioFold.CheckedChanged, AddressOf UpdateFoldState
        AddHandler RadioFold2.CheckedChanged, AddressOf UpdateFileState
    End Sub

    Private Sub InitializeComponent()
        TitleLabel = New Label With {.Name = "TitleLabel"}
        FolderGroup = New GroupBox With {.Name = "FolderGroup", .Text = "FolderGroup"}
        FolderLabel = New Label With {.Name = "FolderLabel"}
        ResultTextBox = New TextBox With {.Name = "ResultTextBox"}
        Button1 = New Button With {.Name = "Button1", .Text = "Button1"}
        RadioFold = New RadioButton With {.Name = "RadioFold", .Text = "RadioFold", .Checked = True}
        FilesRadio = New RadioButton With {.Name = "FilesRadio", .Text = "FilesRadio"}
        Czml = New CheckBox With {.Name = "Czml", .Text = "Czml"}
        FileCountLabel = New Label With {.Name = "FileCountLabel"}
        FileTypeLabel = New Label With {.Name = "FileTypeLabel"}
        FilterGroup = New GroupBox With {.Name = "FilterGroup", .Text = "FilterGroup"}
        FilterLabel = New Label With {.Name = "FilterLabel"}
        RadioFold2 = New RadioButton With {.Name = "RadioFold2", .Text = "RadioFold2", .Checked = True}
        FilesRadio2 = New RadioButton With {.Name = "FilesRadio2", .Text = "FilesRadio2"}
        Czml2 = New CheckBox With {.Name = "Czml2", .Text = "Czml2"}
        GroupBox1 = New GroupBox With {.Name = "GroupBox1", .Text = "GroupBox1"}
        OptionOneRadio = New RadioButton With {.Name = "OptionOneRadio", .Text = "OptionOneRadio", .Checked = True}
        SecondOptionRadio = New RadioButton With {.Name = "SecondOptionRadio", .Text = "SecondOptionRadio"}
        OptionThreeRadio = New RadioButton With {.Name = "OptionThreeRadio", .Text = "OptionThreeRadio"}
        CountLabel = New Label With {.Name = "CountLabel"}
        CountUpDown = New NumericUpDown With {.Name = "CountUpDown"}
        CountUnitLabel = New Label With {.Name = "CountUnitLabel"}
        GroupBox2 = New GroupBox With {.Name = "GroupBox2", .Text = "GroupBox2"}
        Label5 = New Label With {.Name = "Label5"}
        MainTextBox = New TextBox With {.Name = "MainTextBox"}
        Label6 = New Label With {.Name = "Label6"}
        ConfirmTextBox = New TextBox With {.Name = "ConfirmTextBox"}
        Label7 = New Label With {.Name = "Label7"}
        NewValueTextBox = New TextBox With {.Name = "NewValueTextBox"}
        Label8 = New Label With {.Name = "Label8"}
        CheckBox1 = New CheckBox With {.Name = "CheckBox1", .Text = "CheckBox1"}
        CheckBox2 = New CheckBox With {.Name = "CheckBox2", .Text = "CheckBox2"}
        HeaderCheck = New CheckBox With {.Name = "HeaderCheck", .Text = "HeaderCheck"}
        GroupBox3 = New GroupBox With {.Name = "GroupBox3", .Text = "GroupBox3"}
        GZBoption1 = New RadioButton With {.Name = "GZBoption1", .Text = "GZBoption1", .Checked = True}
        GZBoption2 = New RadioButton With {.Name = "GZBoption2", .Text = "GZBoption2"}
        GZB_SH_NameText = New TextBox With {.Name = "GZB_SH_NameText"}
        GZBoption3 = New RadioButton With {.Name = "GZBoption3", .Text = "GZBoption3"}
        TextBox1 = New TextBox With {.Name = "TextBox1"}
        Button2 = New Button With {.Name = "Button2", .Text = "Button2"}
        SheetNameTextBox = New TextBox With {.Name = "SheetNameTextBox"}
        Label15 = New Label With {.Name = "Label15"}
        Label16 = New Label With {.Name = "Label16"}
        GroupBox6 = New GroupBox With {.Name = "GroupBox6", .Text = "GroupBox6"}
        Label17 = New Label With {.Name = "Label17"}
        Label18 = New Label With {.Name = "Label18"}
        Label19 = New Label With {.Name = "Label19"}
        Label20 = New Label With {.Name = "Label20"}
        Label1 = New Label With {.Name = "Label1"}
        Label2 = New Label With {.Name = "Label2"}
        Label3 = New Label With {.Name = "Label3"}
        Label4 = New Label With {.Name = "Label4"}
        Label9 = New Label With {.Name = "Label9"}
        Label10 = New Label With {.Name = "Label10"}
        Label11 = New Label With {.Name = "Label11"}
        Label12 = New Label With {.Name = "Label12"}
        Label13 = New Label With {.Name = "Label13"}
        Label14 = New Label With {.Name = "Label14"}
        Button3 = New Button With {.Name = "Button3", .Text = "Button3"}
        Button4 = New Button With {.Name = "Button4", .Text = "Button4"}
        Button5 = New Button With {.Name = "Button5", .Text = "Button5"}
        PlaceInRows(FolderGroup, 760, FolderLabel, ResultTextBox, Button1, RadioFold, FilesRadio, Czml, FileCountLabel, FileTypeLabel)
        PlaceInRows(FilterGroup, 760, FilterLabel, RadioFold2, FilesRadio2, Czml2)
        PlaceInRows(GroupBox1, 760, OptionOneRadio, SecondOptionRadio, OptionThreeRadio, CountLabel, CountUpDown, CountUnitLabel)
        PlaceInRows(GroupBox2, 760, Label5, MainTextBox, Label6, ConfirmTextBox, Label7, NewValueTextBox, Label8, CheckBox1, CheckBox2, HeaderCheck)
        PlaceInRows(GroupBox3, 760, GZBoption1, GZBoption2, GZB_SH_NameText, GZBoption3, TextBox1, Button2, SheetNameTextBox, Label15, Label16)
        PlaceInRows(GroupBox6, 760, Label17, Label18, Label19, Label20)
        PlaceInRows(Me, 760, TitleLabel, Label1, Label2, FolderGroup, FilterGroup, GroupBox1, GroupBox2, GroupBox3, GroupBox6, Label3, Label4, Label9, Label10, Label11, Label12, Label13, Label14, Button3, Button4, Button5)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        Text = ExcelTools.ExcelHelper.msgTitle
    End Sub

End Class
