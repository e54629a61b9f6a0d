''' <summary>What the 综合设置 window lacked in every file: the code that creates the controls its files
''' declare (a plain layout, one tab page each as the files name them) and the wiring of its handlers.
''' The controls' own texts are in no file, so each shows its name.</summary>
Partial Class ToolboxForm38

    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        TabControl1 = New TabControl() : 功能区 = New TabPage() : 显示设置 = New TabPage() : 注册 = New TabPage()
        其他 = New TabPage() : 卸载 = New TabPage() : 快捷键 = New TabPage() : WpsTab = New TabPage() : 缩放比例 = New TabPage()
        grpGJX = New GroupBox() : grpQT = New GroupBox() : GrpXS = New GroupBox() : SF_group = New GroupBox()
        Label1 = New Label() : CheckBox1 = New CheckBox() : CheckBox2 = New CheckBox() : CheckBox6 = New CheckBox()
        CheckBox7 = New CheckBox() : CheckBox9 = New CheckBox() : CheckBox10 = New CheckBox() : CheckBox20 = New CheckBox()
        LsycCheckBox = New CheckBox() : CheckBox13 = New CheckBox() : CheckBox12 = New CheckBox() : CheckBox3 = New CheckBox()
        CheckBox5 = New CheckBox() : CheckBox11 = New CheckBox() : CheckBox14 = New CheckBox() : CheckBox15 = New CheckBox()
        FirstOptionCheckBox = New CheckBox() : SecondOptionCheckBox = New CheckBox() : ShowTipsCheckBox = New CheckBox()
        FourthOptionCheckBox = New CheckBox() : FifthOptionCheckBox = New CheckBox() : AutoUpdateCheckBox = New CheckBox()
        ConfirmCheckBox = New CheckBox() : FirstActionButton = New Button() : Button2 = New Button()
        TitleLabel = New Label() : StatusLabel = New Label() : Label3 = New Label() : ZCHE = New Button()
        Label6 = New Label() : NewestBB = New LinkLabel() : SjButton = New Button()
        CheckBox16 = New CheckBox() : CheckBox17 = New CheckBox() : CheckBox8 = New CheckBox() : CheckBox19 = New CheckBox()
        Button1 = New Button() : Button3 = New Button() : Button4 = New Button() : Label11 = New Label() : Label12 = New Label()
        ComboBox2 = New ComboBox() : Button8 = New Button() : Button9 = New Button() : LinkLabel2 = New LinkLabel()
        Label2 = New Label() : Label4 = New Label() : LinkLabel1 = New LinkLabel() : Button5 = New Button() : Button6 = New Button()
        chkKCX = New CheckBox() : CheckBox18 = New CheckBox() : ComboBox1 = New ComboBox() : Button7 = New Button()
        WpsMbCheckBox = New CheckBox() : WpsRdCheckBox = New CheckBox() : Label5 = New Label()
        ChkZTBL = New CheckBox() : SF1 = New RadioButton() : SF2 = New RadioButton() : SF3 = New RadioButton() : Label13 = New Label()
        Label9 = New Label() : Label10 = New Label() : CztblComboBox = New ComboBox() : Label7 = New Label() : Label8 = New Label()
        TextBox1 = New TextBox() : Button10 = New Button()
        SuspendLayout()
        For Each f In GetType(ToolboxForm38).GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim c = TryCast(f.GetValue(Me), Control)
            If c IsNot Nothing Then c.Name = f.Name.TrimStart("_"c)
        Next

        Stack(grpGJX, CheckBox13, CheckBox12)
        Stack(grpQT, CheckBox3, CheckBox5, CheckBox11, CheckBox14, CheckBox15)
        Stack(功能区, Label1, CheckBox1, CheckBox2, CheckBox6, CheckBox7, CheckBox9, CheckBox10, CheckBox20, LsycCheckBox, grpGJX, grpQT)
        Stack(GrpXS, FirstOptionCheckBox, SecondOptionCheckBox, ShowTipsCheckBox, FourthOptionCheckBox, FifthOptionCheckBox, AutoUpdateCheckBox, ConfirmCheckBox)
        Stack(显示设置, GrpXS, FirstActionButton, Button2)
        Stack(注册, TitleLabel, StatusLabel, Label3, ZCHE, Label6, NewestBB, SjButton)
        Stack(其他, CheckBox16, CheckBox17, CheckBox8, CheckBox19, Label11, ComboBox2, Label12, Button1, Button3, Button4, Button8, Button9, LinkLabel2)
        Stack(卸载, Label2, Label4, LinkLabel1, Button5, Button6)
        Stack(快捷键, chkKCX, CheckBox18, ComboBox1, Button7)
        Stack(WpsTab, WpsMbCheckBox, WpsRdCheckBox, Label5)
        Stack(SF_group, Label13, SF1, SF2, SF3)
        Stack(缩放比例, ChkZTBL, SF_group, Label9, CztblComboBox, Label10, Label7, TextBox1, Label8, Button10)
        TabControl1.TabPages.AddRange(New TabPage() {功能区, 显示设置, 注册, 其他, 卸载, 快捷键, WpsTab, 缩放比例})
        TabControl1.Dock = DockStyle.Fill
        ClientSize = New Size(460, 560)
        Controls.Add(TabControl1)
        Name = "ToolboxForm38"
        StartPosition = FormStartPosition.CenterScreen
        ResumeLayout(False)

        AddHandler FormClosed, AddressOf OnFormClosed
        AddHandler Activated, AddressOf OnFormActivated
        AddHandler TabControl1.MouseDown, AddressOf OnMouseDownTab
        AddHandler CheckBox1.CheckedChanged, AddressOf OnCsGroupChanged
        AddHandler CheckBox6.CheckedChanged, AddressOf OnSelectedGroupChanged
        AddHandler CheckBox2.CheckedChanged, AddressOf CheckBox2_CheckedChanged
        AddHandler CheckBox7.CheckedChanged, AddressOf OnFallbackGroupChanged
        AddHandler CheckBox9.CheckedChanged, AddressOf OnSecondaryGroupChanged
        AddHandler CheckBox20.CheckedChanged, AddressOf OnDhGroupChanged
        AddHandler CheckBox13.CheckedChanged, AddressOf RunFirstAction
        AddHandler CheckBox17.CheckedChanged, AddressOf OnShortcutClick
        AddHandler FirstActionButton.Click, AddressOf SetControlsChecked
        AddHandler ConfirmCheckBox.CheckedChanged, AddressOf UpdateWindowCaption
        AddHandler ZCHE.Click, AddressOf ConfirmAndClose
        AddHandler CheckBox16.CheckedChanged, AddressOf ProcessSheetEntries
        AddHandler chkKCX.CheckedChanged, AddressOf WarnIfUnchecked
        AddHandler ComboBox1.SelectedIndexChanged, AddressOf WriteComboBoxSelection
        AddHandler ComboBox2.SelectedIndexChanged, AddressOf OnRegisterClick
    End Sub

    ''' <summary>Lays the controls one under another in their container, each showing its name.</summary>
    Private Shared Sub Stack(parent As Control, ParamArray items As Control())
        Dim top As Integer = 20
        For Each c As Control In items
            If TypeOf c Is GroupBox Then
                ' A group box is sized from the controls already inside it, so it must be filled
                ' before its parent is stacked. For example, grpQT with five boxes gets 24 + 26 ×
                ' 5 = 154 pixels.
                c.SetBounds(8, top, 420, 24 + 26 * c.Controls.Count)
            Else
                c.SetBounds(16, top, 400, 24)
                If Not TypeOf c Is ComboBox AndAlso Not TypeOf c Is TextBox Then c.Text = c.Name
            End If
            top += c.Height + 2
        Next
        parent.Text = parent.Name
        parent.Controls.AddRange(items)
    End Sub
End Class
