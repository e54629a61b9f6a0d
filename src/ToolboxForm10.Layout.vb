''' <summary>What the payslip-mail window lacked in every file: a constructor, the code that creates
''' the controls its handlers use (a plain layout) and their wiring. Its files declare most controls
''' twice (Button3 and ThirdButton, InputTextBox and InputTextBox2, …); the names the code uses are
''' created, their twins stay empty. Where the files give no caption, a control shows its
''' name.</summary>
Partial Public Class ToolboxForm10

    ''' <summary>
    ''' InitializeComponent creates the controls and attaches the handlers that read them, including
    ''' Load.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        _components = New System.ComponentModel.Container()
        GroupBox1 = New GroupBox() : Label1 = New Label() : InputTextBox2 = New TextBox() : Button3 = New Button()
        Label2 = New Label() : FirstNumericUpDown2 = New NumericUpDown() : Label3 = New Label()
        SecondNumericUpDown2 = New NumericUpDown() : HlycCheckBox2 = New CheckBox() : OptionCheckBox = New CheckBox()
        GroupBox3 = New GroupBox() : TabControl1 = New TabControl() : FirstTabPage = New TabPage() : SecondTabPage = New TabPage()
        FirstPictureBox = New PictureBox() : SecondPictureBox = New PictureBox()
        FirstLinkLabel = New LinkLabel() : SecondLinkLabel = New LinkLabel()
        YxLink = New LinkLabel() : ThirdLinkLabel = New LinkLabel() : FourthLinkLabel = New LinkLabel()
        StatusLabel = New Label() : ProgressBar1 = New ProgressBar() : Button1 = New Button() : Button4 = New Button()
        SuspendLayout()

        ' The run's settings: the cell holding the period, the header rows, and two options.
        GroupBox1.SetBounds(8, 4, 440, 128) : GroupBox1.Text = "GroupBox1"
        Label1.SetBounds(10, 22, 90, 20) : Label1.Text = "Label1"
        InputTextBox2.SetBounds(104, 19, 200, 21)
        Button3.SetBounds(312, 18, 60, 23) : Button3.Text = "Button3"
        Label2.SetBounds(10, 52, 90, 20) : Label2.Text = "Label2"
        FirstNumericUpDown2.SetBounds(104, 49, 60, 21) : FirstNumericUpDown2.Minimum = 1 : FirstNumericUpDown2.Maximum = 1000
        Label3.SetBounds(180, 52, 90, 20) : Label3.Text = "Label3"
        SecondNumericUpDown2.SetBounds(274, 49, 60, 21) : SecondNumericUpDown2.Minimum = 1 : SecondNumericUpDown2.Maximum = 1000
        HlycCheckBox2.SetBounds(10, 80, 200, 22) : HlycCheckBox2.Text = "HlycCheckBox2"
        OptionCheckBox.SetBounds(220, 80, 200, 22) : OptionCheckBox.Text = "选项设置"
        GroupBox1.Controls.AddRange(New Control() {Label1, InputTextBox2, Button3, Label2, FirstNumericUpDown2, Label3, SecondNumericUpDown2, HlycCheckBox2, OptionCheckBox})

        ' Two sample sheets: each tab's link builds its layout in a new workbook.
        GroupBox3.SetBounds(8, 136, 440, 150) : GroupBox3.Text = "GroupBox3"
        TabControl1.SetBounds(8, 18, 424, 124)
        FirstPictureBox.SetBounds(4, 4, 300, 88) : SecondPictureBox.SetBounds(4, 4, 300, 88)
        FirstLinkLabel.SetBounds(312, 8, 100, 18) : FirstLinkLabel.Text = "FirstLinkLabel"
        SecondLinkLabel.SetBounds(312, 8, 100, 18) : SecondLinkLabel.Text = "SecondLinkLabel"
        FirstTabPage.Text = "FirstTabPage" : FirstTabPage.Controls.AddRange(New Control() {FirstPictureBox, FirstLinkLabel})
        SecondTabPage.Text = "SecondTabPage" : SecondTabPage.Controls.AddRange(New Control() {SecondPictureBox, SecondLinkLabel})
        TabControl1.TabPages.AddRange(New TabPage() {FirstTabPage, SecondTabPage})
        GroupBox3.Controls.Add(TabControl1)

        YxLink.SetBounds(8, 296, 70, 18) : YxLink.Text = "YxLink"
        ThirdLinkLabel.SetBounds(84, 296, 50, 18) : ThirdLinkLabel.Text = "ThirdLinkLabel"
        FourthLinkLabel.SetBounds(140, 296, 50, 18) : FourthLinkLabel.Text = "FourthLinkLabel"
        StatusLabel.SetBounds(8, 320, 440, 18)
        ProgressBar1.SetBounds(8, 342, 440, 16) : ProgressBar1.Visible = False
        Button1.SetBounds(276, 292, 80, 25) : Button1.Text = "Button1"
        Button4.SetBounds(368, 292, 80, 25) : Button4.Text = "Button4"
        Controls.AddRange(New Control() {GroupBox1, GroupBox3, YxLink, ThirdLinkLabel, FourthLinkLabel, StatusLabel, ProgressBar1, Button1, Button4})

        AddHandler Load, AddressOf LoadDocumentProperties
        AddHandler FormClosing, AddressOf MarkClosing
        AddHandler Button1.Click, AddressOf ProcessActiveSheet
        AddHandler Button3.Click, AddressOf PromptForRangeAndSelect
        AddHandler Button4.Click, AddressOf ResetForm
        AddHandler FirstNumericUpDown2.ValueChanged, AddressOf OnNumericChanged
        AddHandler SecondNumericUpDown2.ValueChanged, AddressOf OnCounterTick
        AddHandler HlycCheckBox2.CheckedChanged, AddressOf OnSaveClicked
        AddHandler OptionCheckBox.CheckedChanged, AddressOf OnFormLoad
        AddHandler FirstLinkLabel.LinkClicked, AddressOf OnBuildLinkClicked
        AddHandler SecondLinkLabel.LinkClicked, AddressOf OnBuildLinkClicked
        AddHandler YxLink.LinkClicked, AddressOf OnMailSetupLinkClicked
        AddHandler ThirdLinkLabel.LinkClicked, AddressOf OnAboutLinkClicked
        AddHandler FourthLinkLabel.LinkClicked, AddressOf OnHelpLinkClicked

        ClientSize = New Size(456, 366)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        Name = "ToolboxForm10"
        ResumeLayout(False)
        PerformLayout()
    End Sub
End Class
