' The 字符处理 window's layout, which no file held: a plain InitializeComponent creating the controls
' its files declare (and lblSL, which they use), the accessors its handlers call, and its wiring.
Partial Public Class ExcelToolboxForm17

    ''' <summary>
    ''' Created in InitializeComponent and placed on the third tab beside PictureBox1; it is a
    ''' separate control from LB_lblSL on the fifth tab.
    ''' </summary>
    Friend WithEvents lblSL As System.Windows.Forms.Label
    Private Shared _sharedInstance As ExcelToolboxForm17

    ''' <summary>
    ''' InitializeComponent has to run first: every AddHandler below names a control field, and
    ''' hooking an event on a field that is still Nothing throws. The three Load handlers run in the
    ''' order they are added, so InitializeFormState finishes before AttachToApplication and
    ''' RunProcessing start.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf InitializeFormState
        AddHandler Load, AddressOf AttachToApplication
        AddHandler Load, AddressOf RunProcessing
        AddHandler TabControl1.SelectedIndexChanged, AddressOf ShowTabMessage
        ' 字符处理 and the blank options
        AddHandler Button1.Click, AddressOf ExecuteWorkbookAction
        AddHandler Button2.Click, AddressOf CloseMainForm
        AddHandler Button4.Click, AddressOf RefreshFormState
        AddHandler Button6.Click, AddressOf CloseFormOnExit
        AddHandler RadioOption3.CheckedChanged, AddressOf UpdateBlankCheckBoxes
        AddHandler Radio2Number1.ValueChanged, AddressOf EnableRadioOptionTwo
        AddHandler Radio2Number2.ValueChanged, AddressOf EnableRadioOptionTwo
        AddHandler Radio4Number.ValueChanged, AddressOf EnableRadioOptionOne
        AddHandler Radio5Number.ValueChanged, AddressOf EnableRadioOptionFive
        AddHandler Radio6Number.ValueChanged, AddressOf EnableRadioOptionSix
        AddHandler Radio6Text.TextChanged, AddressOf EnableRadioOptionSix
        AddHandler Radio7Text.TextChanged, AddressOf EnableRadioOptionSeven
        AddHandler FirstValueBox.TextChanged, AddressOf EnableRadioOptionEight
        AddHandler SecondValueBox.TextChanged, AddressOf EnableRadioOptionEight
        AddHandler ThirdValueBox.TextChanged, AddressOf EnableRadioOptionEight
        AddHandler RowCountInput.ValueChanged, AddressOf EnableRadioOptionEight
        ' 按颜色提取
        AddHandler Button10.Click, AddressOf cd_Click
        AddHandler Button7.Click, AddressOf ExtractColoredText
        AddHandler Button8.Click, AddressOf DetachHost
        AddHandler Button9.Click, AddressOf CloseFormNow
        ' 按分隔符
        AddHandler dcQuitButton.Click, AddressOf ProcessSelectedRange
        AddHandler dcHelpButton.Click, AddressOf DetachHost
        AddHandler dcExitButton.Click, AddressOf OpenHelpDialog
        AddHandler OptionOneCount.ValueChanged, AddressOf EnableFirstCommand
        AddHandler OptionTwoFirstCount.ValueChanged, AddressOf EnableDisplayControl
        AddHandler OptionTwoSecondCount.ValueChanged, AddressOf EnableDisplayControl
        AddHandler OptionThreeCount.ValueChanged, AddressOf EnableThirdCommand
        ' The array is typed as Control, so each item is cast back; every entry is a RadioButton,
        ' and a control of another type added here would throw InvalidCastException when the form
        ' is built.
        For Each item As Control In New Control() {OptionOneRadio, OptionTwoRadio, OptionThreeRadio, DC_HQ, DC_QC}
            AddHandler CType(item, RadioButton).CheckedChanged, AddressOf RefreshState
        Next
        ' These four check boxes and the two combos below share one handler, so a change to any of
        ' them takes the same path.
        For Each item As CheckBox In New CheckBox() {DC_R1_Check, DC_R2_Check1, DC_R2_Check2, DC_R3_check}
            AddHandler item.CheckedChanged, AddressOf ResetSession
        Next
        AddHandler DC_R2_com.SelectedIndexChanged, AddressOf ResetSession
        AddHandler R3Combo.SelectedIndexChanged, AddressOf ResetSession
        ' 数字字母汉字
        AddHandler lbQuitButton.Click, AddressOf ProcessSelectedCells
        AddHandler lbHelpButton.Click, AddressOf OnShowAbout
        AddHandler lbExitButton.Click, AddressOf OnCloseClick
        AddHandler LB_CheckST.CheckedChanged, AddressOf OnCheckStatusChanged
        AddHandler LB_STnum.TextChanged, AddressOf OnIdleCheck
        For Each item As CheckBox In New CheckBox() {LB_check1, LB_check2, LB_check3}
            AddHandler item.CheckedChanged, AddressOf OnRefreshTick
        Next
        AddHandler LB_N11.ValueChanged, AddressOf OnRadioSelected
        AddHandler R1SxCombo.SelectedIndexChanged, AddressOf OnRadioSelected
        AddHandler LB_N21.ValueChanged, AddressOf OnShowDetails
        AddHandler LB_N22.ValueChanged, AddressOf OnShowDetails
        AddHandler LB_Com21.SelectedIndexChanged, AddressOf OnShowDetails
        AddHandler LB_Com22.SelectedIndexChanged, AddressOf OnShowDetails
        AddHandler LB_N31.ValueChanged, AddressOf OnEnableCheck
        AddHandler LB_N32.ValueChanged, AddressOf OnEnableCheck
        AddHandler LB_Com31.SelectedIndexChanged, AddressOf OnEnableCheck
        AddHandler LB_Com32.SelectedIndexChanged, AddressOf OnEnableCheck
        For Each item As RadioButton In New RadioButton() {LB_R1_XX1, LB_R1_XX2, LB_R1_XX3}
            AddHandler item.CheckedChanged, AddressOf OnRunOnce
        Next
        AddHandler HqRadioButton.CheckedChanged, AddressOf OnRetryLoop
        AddHandler QcRadioButton.CheckedChanged, AddressOf OnRetryLoop
        For Each item As RadioButton In New RadioButton() {ListOptionRadio, LB_R2, LB_R3}
            AddHandler item.CheckedChanged, AddressOf SyncCheckBoxes
        Next
        ' 正则表达式
        AddHandler ZZ_QD.Click, AddressOf HighlightMatches
        AddHandler ZZ_help.Click, AddressOf OnShowAbout
        AddHandler ZZ_exit.Click, AddressOf ExcelToolboxForm17_Load
        AddHandler ZZ_CYcom.SelectedIndexChanged, AddressOf OnRegisterButtonClick
        ' These are the three mode buttons that HighlightMatches turns into NewCols 1, 2 and 3;
        ' GroupBox14 holds all three, so checking one clears the others.
        For Each item As RadioButton In New RadioButton() {ZZ_HQ, ZZ_QC, HsRadioButton}
            AddHandler item.CheckedChanged, AddressOf OnCheckButtonClick
        Next
        AddHandler LinkLabel1.LinkClicked, AddressOf OnHelpLinkClicked
        AddHandler LinkLabel2.LinkClicked, AddressOf OnAboutLinkClicked
    End Sub

    Private Sub InitializeComponent()
        GroupBox1 = New GroupBox With {.Name = "GroupBox1", .Text = "GroupBox1"}
        RadioOption2 = New RadioButton With {.Name = "RadioOption2", .Text = "RadioOption2"}
        RadioOption1 = New RadioButton With {.Name = "RadioOption1", .Text = "RadioOption1"}
        GroupBox2 = New GroupBox With {.Name = "GroupBox2", .Text = "GroupBox2"}
        RadioButton5 = New RadioButton With {.Name = "RadioButton5", .Text = "RadioButton5"}
        RadioButton4 = New RadioButton With {.Name = "RadioButton4", .Text = "RadioButton4"}
        RadioButton3 = New RadioButton With {.Name = "RadioButton3", .Text = "RadioButton3"}
        RadioButton2 = New RadioButton With {.Name = "RadioButton2", .Text = "RadioButton2"}
        RadioButton1 = New RadioButton With {.Name = "RadioButton1", .Text = "RadioButton1"}
        Button1 = New Button With {.Name = "Button1", .Text = "Button1"}
        Button2 = New Button With {.Name = "Button2", .Text = "Button2"}
        GroupBox3 = New GroupBox With {.Name = "GroupBox3", .Text = "GroupBox3"}
        RadioButton7 = New RadioButton With {.Name = "RadioButton7", .Text = "RadioButton7"}
        RadioButton6 = New RadioButton With {.Name = "RadioButton6", .Text = "RadioButton6"}
        CheckBox2 = New CheckBox With {.Name = "CheckBox2", .Text = "CheckBox2"}
        CheckBox1 = New CheckBox With {.Name = "CheckBox1", .Text = "CheckBox1"}
        RadioOption3 = New RadioButton With {.Name = "RadioOption3", .Text = "RadioOption3"}
        RadioButton8 = New RadioButton With {.Name = "RadioButton8", .Text = "RadioButton8"}
        GroupBox4 = New GroupBox With {.Name = "GroupBox4", .Text = "GroupBox4"}
        CheckBox3 = New CheckBox With {.Name = "CheckBox3", .Text = "CheckBox3"}
        ComboBox1 = New ComboBox With {.Name = "ComboBox1"}
        Button3 = New Button With {.Name = "Button3", .Text = "Button3"}
        cAllBlank = New CheckBox With {.Name = "cAllBlank", .Text = "cAllBlank"}
        Label1 = New Label With {.Name = "Label1", .AutoSize = True}
        TabControl1 = New TabControl With {.Name = "TabControl1"}
        TabPage1 = New TabPage With {.Name = "TabPage1", .Text = "TabPage1"}
        TabPage2 = New TabPage With {.Name = "TabPage2", .Text = "TabPage2"}
        Frame1 = New GroupBox With {.Name = "Frame1", .Text = "Frame1"}
        FirstValueBox = New TextBox With {.Name = "FirstValueBox"}
        RowCountInput = New NumericUpDown With {.Name = "RowCountInput"}
        Label14 = New Label With {.Name = "Label14", .AutoSize = True}
        ThirdValueBox = New TextBox With {.Name = "ThirdValueBox"}
        Label15 = New Label With {.Name = "Label15", .AutoSize = True}
        RadioOption8 = New RadioButton With {.Name = "RadioOption8", .Text = "RadioOption8"}
        SecondValueBox = New TextBox With {.Name = "SecondValueBox"}
        Label12 = New Label With {.Name = "Label12", .AutoSize = True}
        Radio7Text = New TextBox With {.Name = "Radio7Text"}
        Label13 = New Label With {.Name = "Label13", .AutoSize = True}
        Radio7 = New RadioButton With {.Name = "Radio7", .Text = "Radio7"}
        Label10 = New Label With {.Name = "Label10", .AutoSize = True}
        Radio6Number = New NumericUpDown With {.Name = "Radio6Number"}
        Radio6Text = New TextBox With {.Name = "Radio6Text"}
        Label11 = New Label With {.Name = "Label11", .AutoSize = True}
        Radio6 = New RadioButton With {.Name = "Radio6", .Text = "Radio6"}
        Label9 = New Label With {.Name = "Label9", .AutoSize = True}
        Label8 = New Label With {.Name = "Label8", .AutoSize = True}
        Label7 = New Label With {.Name = "Label7", .AutoSize = True}
        Radio5Number = New NumericUpDown With {.Name = "Radio5Number"}
        Radio5 = New RadioButton With {.Name = "Radio5", .Text = "Radio5"}
        Label5 = New Label With {.Name = "Label5", .AutoSize = True}
        Label6 = New Label With {.Name = "Label6", .AutoSize = True}
        Radio4Number = New NumericUpDown With {.Name = "Radio4Number"}
        Radio4 = New RadioButton With {.Name = "Radio4", .Text = "Radio4"}
        Label2 = New Label With {.Name = "Label2", .AutoSize = True}
        Radio2Number2 = New NumericUpDown With {.Name = "Radio2Number2"}
        Label3 = New Label With {.Name = "Label3", .AutoSize = True}
        Radio2Number1 = New NumericUpDown With {.Name = "Radio2Number1"}
        Radio2Alt = New RadioButton With {.Name = "Radio2Alt", .Text = "Radio2Alt"}
        HighlightCheck2 = New CheckBox With {.Name = "HighlightCheck2", .Text = "HighlightCheck2"}
        Button4 = New Button With {.Name = "Button4", .Text = "Button4"}
        Button5 = New Button With {.Name = "Button5", .Text = "Button5"}
        Button6 = New Button With {.Name = "Button6", .Text = "Button6"}
        GroupBox5 = New GroupBox With {.Name = "GroupBox5", .Text = "GroupBox5"}
        RadioButton10 = New RadioButton With {.Name = "RadioButton10", .Text = "RadioButton10"}
        RadioButton11 = New RadioButton With {.Name = "RadioButton11", .Text = "RadioButton11"}
        ChkBlankStr = New CheckBox With {.Name = "ChkBlankStr", .Text = "ChkBlankStr"}
        R7endDJF = New CheckBox With {.Name = "R7endDJF", .Text = "R7endDJF"}
        startCheckBox = New CheckBox With {.Name = "startCheckBox", .Text = "startCheckBox"}
        TabPage3 = New TabPage With {.Name = "TabPage3", .Text = "TabPage3"}
        Label4 = New Label With {.Name = "Label4", .AutoSize = True}
        Button7 = New Button With {.Name = "Button7", .Text = "Button7"}
        Button8 = New Button With {.Name = "Button8", .Text = "Button8"}
        Button9 = New Button With {.Name = "Button9", .Text = "Button9"}
        GroupBox6 = New GroupBox With {.Name = "GroupBox6", .Text = "GroupBox6"}
        RadioButton9 = New RadioButton With {.Name = "RadioButton9", .Text = "RadioButton9"}
        RadioButton12 = New RadioButton With {.Name = "RadioButton12", .Text = "RadioButton12"}
        Label17 = New Label With {.Name = "Label17", .AutoSize = True}
        Button10 = New Button With {.Name = "Button10", .Text = "Button10"}
        PictureBox1 = New PictureBox With {.Name = "PictureBox1"}
        Label18 = New Label With {.Name = "Label18", .AutoSize = True}
        Label16 = New Label With {.Name = "Label16", .AutoSize = True}
        Label19 = New Label With {.Name = "Label19", .AutoSize = True}
        statusLabel = New Label With {.Name = "statusLabel", .AutoSize = True}
        Label20 = New Label With {.Name = "Label20", .AutoSize = True}
        Label24 = New Label With {.Name = "Label24", .AutoSize = True}
        Label22 = New Label With {.Name = "Label22", .AutoSize = True}
        Label21 = New Label With {.Name = "Label21", .AutoSize = True}
        Label23 = New Label With {.Name = "Label23", .AutoSize = True}
        TabPage4 = New TabPage With {.Name = "TabPage4", .Text = "TabPage4"}
        TabPage5 = New TabPage With {.Name = "TabPage5", .Text = "TabPage5"}
        lbQuitButton = New Button With {.Name = "lbQuitButton", .Text = "lbQuitButton"}
        lbHelpButton = New Button With {.Name = "lbHelpButton", .Text = "lbHelpButton"}
        lbExitButton = New Button With {.Name = "lbExitButton", .Text = "lbExitButton"}
        GroupBox7 = New GroupBox With {.Name = "GroupBox7", .Text = "GroupBox7"}
        lbYcRadio = New RadioButton With {.Name = "lbYcRadio", .Text = "lbYcRadio"}
        lbFgRadio = New RadioButton With {.Name = "lbFgRadio", .Text = "lbFgRadio"}
        lbCheckBox = New CheckBox With {.Name = "lbCheckBox", .Text = "lbCheckBox"}
        dcQuitButton = New Button With {.Name = "dcQuitButton", .Text = "dcQuitButton"}
        dcHelpButton = New Button With {.Name = "dcHelpButton", .Text = "dcHelpButton"}
        dcExitButton = New Button With {.Name = "dcExitButton", .Text = "dcExitButton"}
        GroupBox8 = New GroupBox With {.Name = "GroupBox8", .Text = "GroupBox8"}
        dcYcRadio = New RadioButton With {.Name = "dcYcRadio", .Text = "dcYcRadio"}
        ForegroundRadio = New RadioButton With {.Name = "ForegroundRadio", .Text = "ForegroundRadio"}
        HighlightCheck = New CheckBox With {.Name = "HighlightCheck", .Text = "HighlightCheck"}
        Label25 = New Label With {.Name = "Label25", .AutoSize = True}
        Label27 = New Label With {.Name = "Label27", .AutoSize = True}
        SeparatorTextBox = New TextBox With {.Name = "SeparatorTextBox"}
        Label28 = New Label With {.Name = "Label28", .AutoSize = True}
        GroupBox9 = New GroupBox With {.Name = "GroupBox9", .Text = "GroupBox9"}
        DC_R2_Check1 = New CheckBox With {.Name = "DC_R2_Check1", .Text = "DC_R2_Check1"}
        OptionTwoSecondCount = New NumericUpDown With {.Name = "OptionTwoSecondCount"}
        Label31 = New Label With {.Name = "Label31", .AutoSize = True}
        DC_R2_Check2 = New CheckBox With {.Name = "DC_R2_Check2", .Text = "DC_R2_Check2"}
        Label30 = New Label With {.Name = "Label30", .AutoSize = True}
        OptionTwoFirstCount = New NumericUpDown With {.Name = "OptionTwoFirstCount"}
        OptionTwoRadio = New RadioButton With {.Name = "OptionTwoRadio", .Text = "OptionTwoRadio"}
        DC_R1_Check = New CheckBox With {.Name = "DC_R1_Check", .Text = "DC_R1_Check"}
        Label29 = New Label With {.Name = "Label29", .AutoSize = True}
        OptionOneCount = New NumericUpDown With {.Name = "OptionOneCount"}
        OptionOneRadio = New RadioButton With {.Name = "OptionOneRadio", .Text = "OptionOneRadio"}
        DC_R3_check = New CheckBox With {.Name = "DC_R3_check", .Text = "DC_R3_check"}
        Label32 = New Label With {.Name = "Label32", .AutoSize = True}
        OptionThreeCount = New NumericUpDown With {.Name = "OptionThreeCount"}
        OptionThreeRadio = New RadioButton With {.Name = "OptionThreeRadio", .Text = "OptionThreeRadio"}
        Label34 = New Label With {.Name = "Label34", .AutoSize = True}
        DC_example = New Label With {.Name = "DC_example", .AutoSize = True}
        Label26 = New Label With {.Name = "Label26", .AutoSize = True}
        GroupBox10 = New GroupBox With {.Name = "GroupBox10", .Text = "GroupBox10"}
        GroupBox11 = New GroupBox With {.Name = "GroupBox11", .Text = "GroupBox11"}
        ListOptionRadio = New RadioButton With {.Name = "ListOptionRadio", .Text = "ListOptionRadio"}
        GroupBox12 = New GroupBox With {.Name = "GroupBox12", .Text = "GroupBox12"}
        LB_lblSL = New Label With {.Name = "LB_lblSL", .AutoSize = True}
        Label45 = New Label With {.Name = "Label45", .AutoSize = True}
        Label46 = New Label With {.Name = "Label46", .AutoSize = True}
        LB_check2 = New CheckBox With {.Name = "LB_check2", .Text = "LB_check2"}
        LB_check1 = New CheckBox With {.Name = "LB_check1", .Text = "LB_check1"}
        Label42 = New Label With {.Name = "Label42", .AutoSize = True}
        LB_check3 = New CheckBox With {.Name = "LB_check3", .Text = "LB_check3"}
        TabPage6 = New TabPage With {.Name = "TabPage6", .Text = "TabPage6"}
        ZZ_QD = New Button With {.Name = "ZZ_QD", .Text = "ZZ_QD"}
        ZZ_help = New Button With {.Name = "ZZ_help", .Text = "ZZ_help"}
        ZZ_exit = New Button With {.Name = "ZZ_exit", .Text = "ZZ_exit"}
        ZZ_cHLGS = New CheckBox With {.Name = "ZZ_cHLGS", .Text = "ZZ_cHLGS"}
        GroupBox16 = New GroupBox With {.Name = "GroupBox16", .Text = "GroupBox16"}
        DC_QC = New RadioButton With {.Name = "DC_QC", .Text = "DC_QC"}
        DC_HQ = New RadioButton With {.Name = "DC_HQ", .Text = "DC_HQ"}
        GroupBox14 = New GroupBox With {.Name = "GroupBox14", .Text = "GroupBox14"}
        ZZ_QC = New RadioButton With {.Name = "ZZ_QC", .Text = "ZZ_QC"}
        ZZ_HQ = New RadioButton With {.Name = "ZZ_HQ", .Text = "ZZ_HQ"}
        ZZ_grWZ = New GroupBox With {.Name = "ZZ_grWZ", .Text = "ZZ_grWZ"}
        ZZ_YC = New RadioButton With {.Name = "ZZ_YC", .Text = "ZZ_YC"}
        ZZ_FG = New RadioButton With {.Name = "ZZ_FG", .Text = "ZZ_FG"}
        ZZ_regstr = New TextBox With {.Name = "ZZ_regstr"}
        Label50 = New Label With {.Name = "Label50", .AutoSize = True}
        LB_CheckST = New CheckBox With {.Name = "LB_CheckST", .Text = "LB_CheckST"}
        LB_STnum = New TextBox With {.Name = "LB_STnum"}
        DC_R2_com = New ComboBox With {.Name = "DC_R2_com", .DropDownStyle = ComboBoxStyle.DropDownList}
        Label51 = New Label With {.Name = "Label51", .AutoSize = True}
        ZZ_TestTool = New LinkLabel With {.Name = "ZZ_TestTool", .Text = "ZZ_TestTool"}
        multiLineCheckBox = New CheckBox With {.Name = "multiLineCheckBox", .Text = "multiLineCheckBox"}
        ignoreCaseCheckBox = New CheckBox With {.Name = "ignoreCaseCheckBox", .Text = "ignoreCaseCheckBox"}
        FgfCombo = New ComboBox With {.Name = "FgfCombo"}
        FgfCheckBox = New CheckBox With {.Name = "FgfCheckBox", .Text = "FgfCheckBox"}
        GroupBox15 = New GroupBox With {.Name = "GroupBox15", .Text = "GroupBox15"}
        QcRadioButton = New RadioButton With {.Name = "QcRadioButton", .Text = "QcRadioButton"}
        HqRadioButton = New RadioButton With {.Name = "HqRadioButton", .Text = "HqRadioButton"}
        HsRadioButton = New RadioButton With {.Name = "HsRadioButton", .Text = "HsRadioButton"}
        Label44 = New Label With {.Name = "Label44", .AutoSize = True}
        R1SxCombo = New ComboBox With {.Name = "R1SxCombo", .DropDownStyle = ComboBoxStyle.DropDownList}
        YsCombo = New ComboBox With {.Name = "YsCombo", .DropDownStyle = ComboBoxStyle.DropDownList}
        ZZ_CYcom = New ComboBox With {.Name = "ZZ_CYcom", .DropDownStyle = ComboBoxStyle.DropDownList}
        Label47 = New Label With {.Name = "Label47", .AutoSize = True}
        Label48 = New Label With {.Name = "Label48", .AutoSize = True}
        YccfCheckBox = New CheckBox With {.Name = "YccfCheckBox", .Text = "YccfCheckBox"}
        R3Combo = New ComboBox With {.Name = "R3Combo", .DropDownStyle = ComboBoxStyle.DropDownList}
        Label49 = New Label With {.Name = "Label49", .AutoSize = True}
        LinkLabel2 = New LinkLabel With {.Name = "LinkLabel2", .Text = "LinkLabel2"}
        LinkLabel1 = New LinkLabel With {.Name = "LinkLabel1", .Text = "LinkLabel1"}
        Label53 = New Label With {.Name = "Label53", .AutoSize = True}
        Label52 = New Label With {.Name = "Label52", .AutoSize = True}
        R2Combo = New ComboBox With {.Name = "R2Combo", .DropDownStyle = ComboBoxStyle.DropDownList}
        Label54 = New Label With {.Name = "Label54", .AutoSize = True}
        RadioButton13 = New RadioButton With {.Name = "RadioButton13", .Text = "RadioButton13"}
        LB_R1_XX3 = New RadioButton With {.Name = "LB_R1_XX3", .Text = "LB_R1_XX3"}
        LB_R1_XX2 = New RadioButton With {.Name = "LB_R1_XX2", .Text = "LB_R1_XX2"}
        LB_R1_XX1 = New RadioButton With {.Name = "LB_R1_XX1", .Text = "LB_R1_XX1"}
        Label33 = New Label With {.Name = "Label33", .AutoSize = True}
        LB_N11 = New NumericUpDown With {.Name = "LB_N11"}
        Label37 = New Label With {.Name = "Label37", .AutoSize = True}
        LB_Com22 = New ComboBox With {.Name = "LB_Com22", .DropDownStyle = ComboBoxStyle.DropDownList}
        Label36 = New Label With {.Name = "Label36", .AutoSize = True}
        Label35 = New Label With {.Name = "Label35", .AutoSize = True}
        LB_Com21 = New ComboBox With {.Name = "LB_Com21", .DropDownStyle = ComboBoxStyle.DropDownList}
        LB_N21 = New NumericUpDown With {.Name = "LB_N21"}
        LB_R2 = New RadioButton With {.Name = "LB_R2", .Text = "LB_R2"}
        LB_N22 = New NumericUpDown With {.Name = "LB_N22"}
        LB_N32 = New NumericUpDown With {.Name = "LB_N32"}
        Label38 = New Label With {.Name = "Label38", .AutoSize = True}
        LB_Com32 = New ComboBox With {.Name = "LB_Com32", .DropDownStyle = ComboBoxStyle.DropDownList}
        Label39 = New Label With {.Name = "Label39", .AutoSize = True}
        Label40 = New Label With {.Name = "Label40", .AutoSize = True}
        LB_Com31 = New ComboBox With {.Name = "LB_Com31", .DropDownStyle = ComboBoxStyle.DropDownList}
        LB_N31 = New NumericUpDown With {.Name = "LB_N31"}
        LB_R3 = New RadioButton With {.Name = "LB_R3", .Text = "LB_R3"}
        Label41 = New Label With {.Name = "Label41", .AutoSize = True}
        GroupBox13 = New GroupBox With {.Name = "GroupBox13", .Text = "GroupBox13"}
        LB_example = New Label With {.Name = "LB_example", .AutoSize = True}
        Label43 = New Label With {.Name = "Label43", .AutoSize = True}
        lblSL = New Label With {.Name = "lblSL", .AutoSize = True}
        Place(GroupBox2, RadioButton1, RadioButton2, RadioButton3, RadioButton4, RadioButton5, RadioButton8)
        Place(GroupBox3, RadioButton6, RadioButton7)
        Place(GroupBox4, CheckBox3, ComboBox1)
        Place(GroupBox1, RadioOption1, RadioOption2)
        Place(TabPage1, GroupBox2, GroupBox3, GroupBox4, GroupBox1, Label1, Button1, Button2, Button3)
        Place(Frame1, Radio2Alt, Label2, Radio2Number1, Label3, Radio2Number2, RadioOption3, CheckBox1, CheckBox2, cAllBlank, ChkBlankStr,
              Radio4, Label5, Radio4Number, Label6, RowCountInput, Radio5, Label7, Radio5Number, Label8, Radio6, Label9, Radio6Number, Label10, Radio6Text, Label11,
              Radio7, Label12, Radio7Text, Label13, R7endDJF, RadioOption8, FirstValueBox, Label14, SecondValueBox, Label15, ThirdValueBox)
        Place(GroupBox5, RadioButton10, RadioButton11)
        Place(TabPage2, Frame1, GroupBox5, HighlightCheck2, Button4, Button5, Button6)
        Place(GroupBox6, RadioButton9, RadioButton12)
        Place(TabPage3, Label4, PictureBox1, Button10, lblSL, startCheckBox, GroupBox6, Label16, Label17, Label18, Label19, Label20, Label21, Label22, Label23, Label24, statusLabel, Button7, Button8, Button9)
        Place(GroupBox16, DC_HQ, DC_QC)
        Place(GroupBox9, OptionOneRadio, Label29, OptionOneCount, DC_R1_Check, OptionTwoRadio, Label30, DC_R2_com, OptionTwoFirstCount, Label31, OptionTwoSecondCount, DC_R2_Check1, DC_R2_Check2,
              OptionThreeRadio, R3Combo, Label32, OptionThreeCount, DC_R3_check)
        Place(GroupBox8, ForegroundRadio, dcYcRadio)
        Place(TabPage4, Label25, SeparatorTextBox, GroupBox16, GroupBox9, GroupBox8, HighlightCheck, Label26, Label27, Label28, Label34, DC_example, GroupBox10, GroupBox11, dcQuitButton, dcHelpButton, dcExitButton)
        Place(GroupBox13, LB_R1_XX1, LB_R1_XX2, LB_R1_XX3)
        Place(GroupBox12, ListOptionRadio, R1SxCombo, Label33, LB_N11, Label35, GroupBox13, LB_R2, LB_Com21, LB_N21, Label36, LB_Com22, LB_N22, Label37,
              LB_R3, LB_Com31, LB_N31, Label38, LB_Com32, LB_N32, Label39)
        Place(GroupBox15, HqRadioButton, QcRadioButton)
        Place(GroupBox7, lbFgRadio, lbYcRadio)
        Place(TabPage5, LB_lblSL, GroupBox12, GroupBox15, LB_check1, LB_check2, LB_check3, LB_CheckST, LB_STnum, Label40, Label41, Label42, Label43, Label45, Label46, LB_example,
              GroupBox7, lbCheckBox, R2Combo, Label54, RadioButton13, lbQuitButton, lbHelpButton, lbExitButton)
        Place(GroupBox14, ZZ_HQ, ZZ_QC, HsRadioButton, YsCombo, Label47)
        Place(ZZ_grWZ, ZZ_FG, ZZ_YC)
        Place(TabPage6, Label44, ZZ_CYcom, Label50, ZZ_regstr, ignoreCaseCheckBox, multiLineCheckBox, GroupBox14, ZZ_grWZ, FgfCheckBox, FgfCombo, YccfCheckBox, ZZ_cHLGS,
              Label48, Label49, Label51, Label52, Label53, LinkLabel1, LinkLabel2, ZZ_TestTool, ZZ_QD, ZZ_help, ZZ_exit)
        ' The lists the handlers tell apart by text, under the hidden texts they use for them.
        For Each fromEnd As ComboBox In New ComboBox() {R1SxCombo, DC_R2_com, R3Combo, R2Combo}
            fromEnd.Items.AddRange(New Object() {BoxInt(156528), BoxInt(156536)})
        Next
        For Each kind As ComboBox In New ComboBox() {LB_Com21, LB_Com22, LB_Com31, LB_Com32}
            kind.Items.AddRange(New Object() {BoxInt(68606), BoxInt(332628), BoxInt(333276)})
        Next
        ZZ_CYcom.Items.AddRange(New Object() {"", BoxInt(335402), BoxInt(335368), BoxInt(335342), BoxInt(335298), BoxInt(335440), BoxInt(335288), BoxInt(81152), BoxInt(338662), BoxInt(335472)})
        YsCombo.Items.AddRange(New Object() {3, 5, 4, 6, 7, 8, 9, 19})
        ComboBox1.Items.AddRange(New Object() {BoxInt(5236), BoxInt(29170)})
        RadioButton1.Text = CStr(ResourceStrings.StringTable.GetString(2288))
        RadioButton2.Text = CStr(BoxInt(332628))
        RadioButton3.Text = ResourceStrings.StringTable.GetString(332614)
        RadioButton4.Text = CStr(BoxInt(336666))
        RadioButton5.Text = CStr(BoxInt(332606))
        RadioButton8.Text = CStr(BoxInt(336774))
        RadioButton1.Checked = True : RadioButton6.Checked = True : RadioOption1.Checked = True
        PictureBox1.BackColor = Color.Red
        PictureBox1.Size = New Size(40, 20)
        LB_N11.Minimum = 1 : LB_N21.Minimum = 1 : LB_N22.Minimum = 1 : LB_N31.Minimum = 1 : LB_N32.Minimum = 1
        OptionOneCount.Minimum = 1 : OptionTwoFirstCount.Minimum = 1 : OptionTwoSecondCount.Minimum = 1 : OptionThreeCount.Minimum = 1
        TabControl1.TabPages.AddRange(New TabPage() {TabPage1, TabPage2, TabPage3, TabPage4, TabPage5, TabPage6})
        TabControl1.SetBounds(6, 6, 620, 560)
        Controls.Add(TabControl1)
        ClientSize = New Size(632, 572)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        Name = "QZFQZF"
        Text = ExcelTools.ExcelHelper.msgTitle
    End Sub

    ''' <summary>Puts the controls in the container row by row, and a group box around what it holds.</summary>
    Private Shared Sub Place(ByVal container As Control, ByVal ParamArray items As Control())
        ' Items flow left to right from (10, 20) with a 6-pixel gap and wrap when the right edge
        ' would pass 590. Four 130-wide buttons land at x = 10, 146, 282 and 418; the fifth would
        ' end at 684, so it starts a new row at x = 10, y = 20 + tallest height in the row + 6.
        Dim x As Integer = 10, y As Integer = 20, rowHeight As Integer = 0
        For Each item As Control In items
            ' Inputs get fixed widths by type, while group boxes and picture boxes keep their
            ' current size, so an inner group box must go through Place, and get its size, before
            ' its own container is laid out.
            If TypeOf item Is NumericUpDown OrElse TypeOf item Is ComboBox Then
                item.Width = 70
            ElseIf TypeOf item Is TextBox Then
                item.Width = 120
            ElseIf Not TypeOf item Is GroupBox AndAlso Not TypeOf item Is PictureBox Then
                item.Width = 130
            End If
            If x + item.Width > 590 Then x = 10 : y += rowHeight + 6 : rowHeight = 0
            item.Location = New Point(x, y)
            x += item.Width + 6
            rowHeight = Math.Max(rowHeight, item.Height)
            container.Controls.Add(item)
        Next
        ' Only group boxes are resized; tab pages keep the size the TabControl gives them. A group
        ' box that wrapped takes the full 600 width, and one that stayed on a single row ends 4
        ' pixels after the last gap, so two radio buttons give 10 + 136 + 136 + 4 = 286.
        If TypeOf container Is GroupBox Then container.Size = New Size(If(y > 20, 600, x + 4), y + rowHeight + 10)
    End Sub

    ''' <summary>
    ''' The 字符处理 job of the first tab: each used cell of the selection keeps (RadioButton6) or
    ''' loses the characters of the checked kind, runs joined by the separator when CheckBox3 is
    ''' checked; the result goes in place (RadioOption1) or into the cell to the right.
    ''' </summary>
    Private Shared Sub RunWorkbookAction(ByVal form As ExcelToolboxForm17)
        Try
            ' With no workbook open this returns without a message, unlike HighlightMatches.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub
            Dim cells As Excel.Range = ExcelTools.ExcelHelper.TrimRange(ExcelTools.ExcelHelper.ExcelApp.Selection, 0)
            If cells Is Nothing Then Exit Sub
            ' The kind of characters is the text of the first checked button in GroupBox2, set in
            ' InitializeComponent; 字符处理 receives that text, not the button itself. With none
            ' checked nothing happens.
            Dim kind As RadioButton = form.GroupBox2.Controls.OfType(Of RadioButton)().FirstOrDefault(Function(r) r.Checked)
            If kind Is Nothing Then Exit Sub
            Dim separator As String = If(form.CheckBox3.Checked, form.ComboBox1.Text, "")
            ' The used range is backed up before any write, and RecordOperation runs only after
            ' the loop; a cell that throws sends control to the Catch, which skips RecordOperation
            ' and leaves earlier cells as written.
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(cells.Worksheet.UsedRange, 0)
            For Each cell As Excel.Range In cells
                Dim result As String = form.字符处理(cell, kind.Text, form.RadioButton6.Checked, separator)
                If form.RadioOption1.Checked Then
                    cell.Value = result
                Else
                    cell.Offset(0, 1).Value = result
                End If
            Next
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(form.TabPage1.Text)
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>A kept setting read back as a number's text: "0" when none is kept.</summary>
    Private Shared Function ParseInputText(ByVal key As String) As Object
        Dim kept As String = ExcelTools.ExcelHelper.ReadSetting(key)
        ' A numeric kept text is returned unchanged, so "12" comes back as "12"; an unset, empty
        ' or non-numeric setting gives "0". The result is a String either way despite the Object
        ' return type.
        Return If(IsNumeric(kept), kept, "0")
    End Function

    Private Shared Function GetFontColor(ByVal cell As Excel.Range) As Integer
        ' Font.Color is Excel's RGB value with red in the low byte, so pure red reads as 255 and
        ' pure blue as 16711680.
        Return CInt(cell.Font.Color)
    End Function

    Private Shared Function ReadWorkbookCount(ByVal books As Excel.Workbooks) As Integer
        ' Zero means no workbook is open, the case the tab actions test before touching the
        ' selection.
        Return books.Count
    End Function

    ''' <summary>Shows the screenshot window over this form, which takes the colour picked in it.</summary>
    Private Shared Sub ShowCaptureForm(ByVal capture As 截图窗体, ByVal owner As Form)
        capture.Instance(owner)
        ' ShowDialog is modal, so this returns only after the capture window closes.
        capture.ShowDialog(owner)
    End Sub

    Private Shared Function ReadColorButton(ByVal form As ExcelToolboxForm17) As PictureBox
        ' PictureBox1 starts as a 40 by 20 red swatch, set in InitializeComponent.
        Return form.PictureBox1
    End Function

    Private Shared Function ReadZZRegstr(ByVal form As ExcelToolboxForm17) As TextBox
        ' VB names ignore case, so this is the same box HighlightMatches reads as ZZ_Regstr for
        ' its pattern.
        Return form.ZZ_regstr
    End Function

    Private Shared Function ReadZZYCCF(ByVal form As ExcelToolboxForm17) As CheckBox
        ' When this is checked, extract mode in HighlightMatches keeps each match separately and
        ' spreads them over adjacent columns instead of joining them.
        Return form.YccfCheckBox
    End Function

    Private Shared Function ReadZZHQ(ByVal form As ExcelToolboxForm17) As RadioButton
        ' Checked, this makes HighlightMatches extract matches; ZZ_QC removes them and
        ' HsRadioButton colours them.
        Return form.ZZ_HQ
    End Function

    Private Shared Function ReadZZFGF(ByVal form As ExcelToolboxForm17) As CheckBox
        ' When unchecked, HighlightMatches joins extracted matches with no separator and ignores
        ' FgfCombo.
        Return form.FgfCheckBox
    End Function

    Private Shared Function ReadZZGrWZ(ByVal form As ExcelToolboxForm17) As GroupBox
        ' ZZ_grWZ holds ZZ_FG and ZZ_YC; with ZZ_FG checked HighlightMatches writes over the
        ' source cell, otherwise output starts one column to the right.
        Return form.ZZ_grWZ
    End Function

    Private Shared Function ReadR2Com(ByVal form As ExcelToolboxForm17) As ComboBox
        ' R2Combo is a drop-down list with the same two items as R1SxCombo, DC_R2_com and R3Combo,
        ' so its Text is one of those or empty.
        Return form.R2Combo
    End Function

    Private Shared Function ReadDCR2Com(ByVal form As ExcelToolboxForm17) As ComboBox
        Return form.DC_R2_com
    End Function

    Private Shared Function ReadR3(ByVal form As ExcelToolboxForm17) As RadioButton
        ' Returns RadioOption3, whose CheckedChanged runs UpdateBlankCheckBoxes.
        Return form.RadioOption3
    End Function

    Private Shared Function ReadR4(ByVal form As ExcelToolboxForm17) As RadioButton
        Return form.Radio4
    End Function

    Private Shared Function ReadDCR2(ByVal form As ExcelToolboxForm17) As RadioButton
        Return form.OptionTwoRadio
    End Function

    Private Shared Function ReadCheckBox2(ByVal form As ExcelToolboxForm17) As CheckBox
        Return form.CheckBox2
    End Function

    Private Shared Function ReadChkBlankStr(ByVal form As ExcelToolboxForm17) As CheckBox
        Return form.ChkBlankStr
    End Function

    Private Shared Function ReadLBCom21(ByVal form As ExcelToolboxForm17) As ComboBox
        ' LB_Com21, LB_Com22, LB_Com31 and LB_Com32 share one three-item list; changes on the 2x
        ' pair go to OnShowDetails, on the 3x pair to OnEnableCheck.
        Return form.LB_Com21
    End Function

    Private Shared Function ReadLBCom22(ByVal form As ExcelToolboxForm17) As ComboBox
        Return form.LB_Com22
    End Function

    Private Shared Function ReadLBCom31(ByVal form As ExcelToolboxForm17) As ComboBox
        Return form.LB_Com31
    End Function

    Private Shared Function ReadLBN32(ByVal form As ExcelToolboxForm17) As NumericUpDown
        ' LB_N32, like the other LB_N and Option count boxes, has a minimum of 1.
        Return form.LB_N32
    End Function

    Private Shared Function ReadLBR1(ByVal form As ExcelToolboxForm17) As RadioButton
        ' Returns ListOptionRadio, which with LB_R2 and LB_R3 triggers SyncCheckBoxes.
        Return form.ListOptionRadio
    End Function

    Private Shared Function ReadLBR2(ByVal form As ExcelToolboxForm17) As RadioButton
        Return form.LB_R2
    End Function

    Private Shared Function ReadLBR3(ByVal form As ExcelToolboxForm17) As RadioButton
        Return form.LB_R3
    End Function

    Private Shared Function ReadLBR1XX1(ByVal form As ExcelToolboxForm17) As RadioButton
        Return form.LB_R1_XX1
    End Function

    Private Shared Function ReadLBR1XX2(ByVal form As ExcelToolboxForm17) As RadioButton
        Return form.LB_R1_XX2
    End Function

    Private Shared Function ReadLBR1XX3(ByVal form As ExcelToolboxForm17) As RadioButton
        Return form.LB_R1_XX3
    End Function

    Private Shared Function ReadLBHQ(ByVal form As ExcelToolboxForm17) As RadioButton
        ' HqRadioButton and QcRadioButton share GroupBox15 and the OnRetryLoop handler.
        Return form.HqRadioButton
    End Function

    Private Shared Function ReadLBQC(ByVal form As ExcelToolboxForm17) As RadioButton
        Return form.QcRadioButton
    End Function

    Private Shared Function ReadLBCheck2(ByVal form As ExcelToolboxForm17) As CheckBox
        Return form.LB_check2
    End Function

    Private Shared Function ReadLBCheck3(ByVal form As ExcelToolboxForm17) As CheckBox
        Return form.LB_check3
    End Function

    Private Shared Function ReadLBCheckST(ByVal form As ExcelToolboxForm17) As CheckBox
        Return form.LB_CheckST
    End Function

    Private Shared Function ReadLBlblSL(ByVal form As ExcelToolboxForm17) As Label
        Return form.LB_lblSL
    End Function
End Class
