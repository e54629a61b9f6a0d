''' <summary>What the row-insertion window (插入行) lacked in every file: the code that creates the
''' controls its files declare (a plain layout, one tab per job) and their wiring. Its files declared
''' each control twice; the unused twins were dropped and the names the code uses kept. The files give
''' no captions, so each control shows its name.</summary>
Partial Public Class ToolboxForm2

    Private Sub InitializeComponent()
        _components = New System.ComponentModel.Container()
        _toolTip = New ToolTip(_components)
        TabControl1 = New TabControl() : Label30 = New Label() : Label33 = New Label()
        _insertBlankRowTab = New TabPage() : _categoryRowTab = New TabPage() : _categoryFillTab = New TabPage()
        _insertBlankColumnTab = New TabPage() : 按指定值插入空行 = New TabPage() : TabPage1 = New TabPage()
        ' 间隔插入空行
        _jghLabel1 = New Label() : JGH_nKS = New NumericUpDown() : _jghLabel2 = New Label() : JGH_nJS = New NumericUpDown()
        _jghLabel4 = New Label() : JGH_Nper = New NumericUpDown() : JGH_cHLYC = New CheckBox() : JGH_cTC = New CheckBox()
        JGH_Grp1 = New GroupBox() : JGH_DJ = New RadioButton() : JGH_DZ = New RadioButton() : JGH_Equal = New RadioButton()
        Label5 = New Label() : JGH_nSL = New NumericUpDown()
        JGH_HELP = New Button() : _jghSampleButton = New Button() : _confirmButton = New Button() : _exitButton = New Button()
        ' 分类插入空行
        _flLabel6 = New Label() : _flCategoryCombo = New ComboBox() : _flLabel7 = New Label() : FL_nKS = New NumericUpDown()
        _flLabel8 = New Label() : FL_nJS = New NumericUpDown() : _flLabel9 = New Label() : FL_nSL = New NumericUpDown()
        FL_cHLKH = New CheckBox() : _label3 = New Label()
        FL_HELP = New Button() : _flSampleButton = New Button() : _flConfirmButton = New Button() : _flExitButton = New Button()
        ' 分类填充
        _bcLabel10 = New Label() : _bcCategoryCombo = New ComboBox() : _bcLabel11 = New Label() : BC_nKS = New NumericUpDown()
        _bcLabel12 = New Label() : BC_nJS = New NumericUpDown() : _bcLabel13 = New Label() : BC_nSL = New NumericUpDown()
        _bcLabel14 = New Label() : _bcLabel15 = New Label() : _bcLabel16 = New Label()
        BC_Help = New Button() : _bcSampleButton = New Button() : _bcConfirmButton = New Button() : _bcExitButton = New Button()
        ' 间隔插入空列
        Label17 = New Label() : KL_comKS = New ComboBox() : Label18 = New Label() : KL_comJS = New ComboBox()
        Label19 = New Label() : KL_Nper = New NumericUpDown() : Label20 = New Label() : KL_nSL = New NumericUpDown() : Label21 = New Label()
        KL_HELP = New Button() : _klSampleButton = New Button() : KL_QD = New Button() : KL_Exit = New Button()
        ' 按指定值插入空行
        Label23 = New Label() : ZD_BZL = New ComboBox() : Label24 = New Label() : ZD_nKS = New NumericUpDown()
        Label25 = New Label() : ZD_nJS = New NumericUpDown() : Label26 = New Label() : ZD_cSYH = New CheckBox() : ZD_cTC = New CheckBox()
        ZD_Grp1 = New GroupBox() : ZD_DJ = New RadioButton() : ZD_DZ = New RadioButton() : ZD_Equal = New RadioButton()
        ZD_HELP = New Button() : ZD_SM = New Button() : ZD_QD = New Button() : ZD_Exit = New Button()
        ' 插入标题行
        Label31 = New Label() : BTH_TitleStart = New NumericUpDown() : Label32 = New Label() : BTH_TitleEND = New NumericUpDown()
        Label27 = New Label() : BTH_KS = New NumericUpDown() : Label28 = New Label() : BTH_JS = New NumericUpDown()
        Label29 = New Label() : BTH_JG = New NumericUpDown() : Label22 = New Label()
        BTH_HELP = New Button() : BTH_SL = New Button() : BTH_QD = New Button() : BTH_EXIT = New Button()
        SuspendLayout()

        Label30.SetBounds(8, 4, 440, 18)
        TabControl1.SetBounds(8, 24, 440, 250)
        Label33.SetBounds(8, 280, 440, 18)
        Row(_insertBlankRowTab, 0, _jghLabel1, "_jghLabel1", JGH_nKS) : Row(_insertBlankRowTab, 1, _jghLabel2, "_jghLabel2", JGH_nJS)
        Row(_insertBlankRowTab, 2, _jghLabel4, "_jghLabel4", JGH_Nper)
        JGH_cHLYC.SetBounds(8, 98, 200, 22) : JGH_cHLYC.Text = "JGH_cHLYC"
        JGH_cTC.SetBounds(220, 8, 200, 22) : JGH_cTC.Text = "JGH_cTC"
        JGH_Grp1.SetBounds(220, 32, 200, 100)
        JGH_DJ.SetBounds(8, 16, 60, 22) : JGH_DJ.Text = "JGH_DJ" : JGH_DZ.SetBounds(70, 16, 60, 22) : JGH_DZ.Text = "JGH_DZ"
        JGH_Equal.SetBounds(132, 16, 60, 22) : JGH_Equal.Text = "JGH_Equal"
        Label5.SetBounds(8, 48, 90, 20) : Label5.Text = "Label5" : JGH_nSL.SetBounds(100, 46, 80, 21)
        JGH_Grp1.Controls.AddRange(New Control() {JGH_DJ, JGH_DZ, JGH_Equal, Label5, JGH_nSL})
        _insertBlankRowTab.Controls.AddRange(New Control() {JGH_cHLYC, JGH_cTC, JGH_Grp1})
        Buttons(_insertBlankRowTab, JGH_HELP, _jghSampleButton, _confirmButton, _exitButton, "JGH_HELP", "_jghSampleButton", "_confirmButton", "_exitButton")
        _insertBlankRowTab.Text = "_insertBlankRowTab"

        Row(_categoryRowTab, 0, _flLabel6, "_flLabel6", _flCategoryCombo) : Row(_categoryRowTab, 1, _flLabel7, "_flLabel7", FL_nKS)
        Row(_categoryRowTab, 2, _flLabel8, "_flLabel8", FL_nJS) : Row(_categoryRowTab, 3, _flLabel9, "_flLabel9", FL_nSL)
        FL_cHLKH.SetBounds(8, 128, 200, 22) : FL_cHLKH.Text = "FL_cHLKH"
        _label3.SetBounds(220, 8, 200, 120)
        _categoryRowTab.Controls.AddRange(New Control() {FL_cHLKH, _label3})
        Buttons(_categoryRowTab, FL_HELP, _flSampleButton, _flConfirmButton, _flExitButton, "FL_HELP", "_flSampleButton", "_flConfirmButton", "_flExitButton")
        _categoryRowTab.Text = "_categoryRowTab"

        Row(_categoryFillTab, 0, _bcLabel10, "_bcLabel10", _bcCategoryCombo) : Row(_categoryFillTab, 1, _bcLabel11, "_bcLabel11", BC_nKS)
        Row(_categoryFillTab, 2, _bcLabel12, "_bcLabel12", BC_nJS) : Row(_categoryFillTab, 3, _bcLabel13, "_bcLabel13", BC_nSL)
        _bcLabel14.SetBounds(220, 8, 200, 40) : _bcLabel15.SetBounds(220, 52, 200, 40) : _bcLabel16.SetBounds(220, 96, 200, 40)
        _categoryFillTab.Controls.AddRange(New Control() {_bcLabel14, _bcLabel15, _bcLabel16})
        Buttons(_categoryFillTab, BC_Help, _bcSampleButton, _bcConfirmButton, _bcExitButton, "BC_Help", "_bcSampleButton", "_bcConfirmButton", "_bcExitButton")
        _categoryFillTab.Text = "_categoryFillTab"

        Row(_insertBlankColumnTab, 0, Label17, "Label17", KL_comKS) : Row(_insertBlankColumnTab, 1, Label18, "Label18", KL_comJS)
        Row(_insertBlankColumnTab, 2, Label19, "Label19", KL_Nper) : Row(_insertBlankColumnTab, 3, Label20, "Label20", KL_nSL)
        Label21.SetBounds(220, 8, 200, 120)
        _insertBlankColumnTab.Controls.Add(Label21)
        Buttons(_insertBlankColumnTab, KL_HELP, _klSampleButton, KL_QD, KL_Exit, "KL_HELP", "_klSampleButton", "KL_QD", "KL_Exit")
        _insertBlankColumnTab.Text = "_insertBlankColumnTab"

        Row(按指定值插入空行, 0, Label23, "Label23", ZD_BZL) : Row(按指定值插入空行, 1, Label24, "Label24", ZD_nKS)
        Row(按指定值插入空行, 2, Label25, "Label25", ZD_nJS)
        Label26.SetBounds(8, 98, 200, 20)
        ZD_cSYH.SetBounds(8, 122, 200, 22) : ZD_cSYH.Text = "ZD_cSYH"
        ZD_cTC.SetBounds(220, 8, 200, 22) : ZD_cTC.Text = "ZD_cTC"
        ZD_Grp1.SetBounds(220, 32, 200, 50)
        ZD_DJ.SetBounds(8, 16, 60, 22) : ZD_DJ.Text = "ZD_DJ" : ZD_DZ.SetBounds(70, 16, 60, 22) : ZD_DZ.Text = "ZD_DZ"
        ZD_Equal.SetBounds(132, 16, 60, 22) : ZD_Equal.Text = "ZD_Equal"
        ZD_Grp1.Controls.AddRange(New Control() {ZD_DJ, ZD_DZ, ZD_Equal})
        按指定值插入空行.Controls.AddRange(New Control() {Label26, ZD_cSYH, ZD_cTC, ZD_Grp1})
        Buttons(按指定值插入空行, ZD_HELP, ZD_SM, ZD_QD, ZD_Exit, "ZD_HELP", "ZD_SM", "ZD_QD", "ZD_Exit")
        按指定值插入空行.Text = "按指定值插入空行"

        Row(TabPage1, 0, Label31, "Label31", BTH_TitleStart) : Row(TabPage1, 1, Label32, "Label32", BTH_TitleEND)
        Row(TabPage1, 2, Label27, "Label27", BTH_KS) : Row(TabPage1, 3, Label28, "Label28", BTH_JS)
        Row(TabPage1, 4, Label29, "Label29", BTH_JG)
        Label22.SetBounds(220, 8, 200, 120)
        TabPage1.Controls.Add(Label22)
        Buttons(TabPage1, BTH_HELP, BTH_SL, BTH_QD, BTH_EXIT, "BTH_HELP", "BTH_SL", "BTH_QD", "BTH_EXIT")
        TabPage1.Text = "TabPage1"

        TabControl1.TabPages.AddRange(New TabPage() {_insertBlankRowTab, _categoryRowTab, _categoryFillTab, _insertBlankColumnTab, 按指定值插入空行, TabPage1})
        ClientSize = New Size(456, 302)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        Controls.AddRange(New Control() {Label30, TabControl1, Label33})

        AddHandler TabControl1.SelectedIndexChanged, AddressOf OnTabPageShown
        AddHandler JGH_cTC.CheckedChanged, AddressOf OnToggleOptionsClick
        AddHandler ZD_cTC.CheckedChanged, AddressOf OnRangeToggleClick
        AddHandler JGH_HELP.Click, AddressOf OnInstructionsClick
        AddHandler FL_HELP.Click, AddressOf OnAboutClick
        AddHandler BC_Help.Click, AddressOf OnContactClick
        AddHandler KL_HELP.Click, AddressOf OnVersionClick
        AddHandler _jghSampleButton.Click, AddressOf CreateReportWorkbook
        AddHandler BTH_SL.Click, AddressOf ApplySheetFormatting
        AddHandler BTH_QD.Click, AddressOf InsertTitleRows_Click
        AddHandler BTH_TitleStart.ValueChanged, AddressOf InsertBlankRowsClick
        AddHandler BTH_TitleEND.ValueChanged, AddressOf InsertBlankRowsClick
        AddHandler BTH_KS.ValueChanged, AddressOf InsertBlankColumnsClick
        AddHandler BTH_JS.ValueChanged, AddressOf InsertBlankColumnsClick
        AddHandler _exitButton.Click, AddressOf OnExitClick
        AddHandler _flExitButton.Click, AddressOf OnCloseMenuClick
        AddHandler _bcExitButton.Click, AddressOf OnHideFormClick
        AddHandler KL_Exit.Click, AddressOf OnDismissClick
        AddHandler ZD_Exit.Click, AddressOf OnCancelClick
        AddHandler BTH_EXIT.Click, AddressOf OnMinimizeClick
        ResumeLayout(False)
    End Sub

    ' One label (showing its name) and its field on a tab's left side; a row number is a whole number of 1 or more.
    Private Shared Sub Row(ByVal page As TabPage, ByVal index As Integer, ByVal caption As Label, ByVal text As String, ByVal field As Control)
        ' Rows sit 30 pixels apart, with each label 2 pixels below its field; row 2 puts the label
        ' at y 70 and the field at 68.
        caption.SetBounds(8, 10 + index * 30, 90, 20) : caption.Text = text
        field.SetBounds(100, 8 + index * 30, 100, 21)
        ' Only numeric fields get a range, so combo boxes pass through unchanged.
        If TypeOf field Is NumericUpDown Then
            ' Raising Minimum to 1 lifts the default value of 0 to 1. This runs before the
            ' ValueChanged handlers are attached, so none of them fire.
            CType(field, NumericUpDown).Minimum = 1 : CType(field, NumericUpDown).Maximum = 1048576
        End If
        page.Controls.AddRange(New Control() {caption, field})
    End Sub

    ' The four buttons each tab carries along its foot, each showing its name.
    Private Shared Sub Buttons(ByVal page As TabPage, ByVal help As Button, ByVal sample As Button, ByVal confirm As Button, ByVal quit As Button,
                               ByVal helpName As String, ByVal sampleName As String, ByVal confirmName As String, ByVal quitName As String)
        ' All four buttons share y 190, with help and sample on the left and confirm and quit on
        ' the right.
        help.SetBounds(8, 190, 70, 25) : help.Text = helpName
        sample.SetBounds(84, 190, 70, 25) : sample.Text = sampleName
        confirm.SetBounds(270, 190, 70, 25) : confirm.Text = confirmName
        quit.SetBounds(350, 190, 70, 25) : quit.Text = quitName
        page.Controls.AddRange(New Control() {help, sample, confirm, quit})
    End Sub

    ' Its texts by number, which no file holds: hidden, as the string providers give them.
    Private Shared Function GetLocalizedText(ByVal id As Integer) As String
        Return HiddenText.Token.Of_(id)
    End Function
End Class
