''' <summary>What the 查找引用 window lacked in every file: its constructor, the code that creates the
''' controls VlookupDialog.vb declares (a plain layout; no file gives their texts, so each shows its name), and the wiring of its handlers.</summary>
Partial Class VlookupDialog

    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
        ' InitializeComponent must run first, because it creates the controls whose events are
        ' wired below, and AddHandler on a control that is still Nothing would throw.
        AddHandler Load, AddressOf CaptureSelection
        AddHandler FormClosing, AddressOf HandleFormClosing
        AddHandler TabControl1.SelectedIndexChanged, AddressOf ShowTabStatus
        AddHandler btnR1.Click, AddressOf PromptForRange
        AddHandler PageTwoButton.Click, AddressOf RunLookup2
        ' Both pickers run the same steps and differ only in the field and text box they fill.
        AddHandler btnR2.Click, AddressOf ExecuteFirstLookup
        AddHandler btnR3.Click, AddressOf ExecuteSecondLookup
        AddHandler Button1.Click, AddressOf RunLookup
        AddHandler Button4.Click, AddressOf ShowExample_Click
        AddHandler Button5.Click, AddressOf CloseForm
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container comes from InitializeComponent and is released only on a managed dispose.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Label1 = New Label() : txtR1 = New TextBox() : btnR1 = New Button() : GroupBox1 = New GroupBox()
        txtR2 = New TextBox() : btnR2 = New Button() : Label2 = New Label() : Label6 = New Label()
        Button1 = New Button() : Button2 = New Button() : Button4 = New Button() : Button5 = New Button()
        ProgressBar1 = New ProgressBar() : Label3 = New Label() : txtR3 = New TextBox() : btnR3 = New Button()
        Label4 = New Label() : Label5 = New Label() : Label7 = New Label() : GroupBox3 = New GroupBox()
        Label8 = New Label() : RadioButton1 = New RadioButton() : RadioButton2 = New RadioButton()
        RadioButton3 = New RadioButton() : Label9 = New Label() : Label10 = New Label() : Label11 = New Label()
        TabControl1 = New TabControl() : TabPage1 = New TabPage() : TabPage2 = New TabPage()
        Label12 = New Label() : Label13 = New Label() : Label14 = New Label() : Label15 = New Label()
        Label16 = New Label() : Label17 = New Label() : N1 = New NumericUpDown() : N2 = New NumericUpDown()
        TVR = New TextBox() : PageTwoButton = New Button()
        SuspendLayout()

        ' The cells whose values are looked up and replaced by what they find.
        GroupBox1.SetBounds(8, 4, 456, 52)
        Label1.SetBounds(10, 22, 80, 20) : Label1.Text = "Label1"
        txtR1.SetBounds(92, 19, 290, 21) : txtR1.ReadOnly = True
        btnR1.SetBounds(388, 18, 58, 23) : btnR1.Text = "btnR1"
        GroupBox1.Controls.AddRange(New Control() {Label1, txtR1, btnR1})

        ' Tab 1: a source area and the numbers of its key and result columns.
        Label12.SetBounds(8, 12, 80, 20) : Label12.Text = "Label12"
        TVR.SetBounds(90, 9, 280, 21) : TVR.ReadOnly = True
        PageTwoButton.SetBounds(376, 8, 58, 23) : PageTwoButton.Text = "PageTwoButton"
        Label13.SetBounds(8, 44, 80, 20) : Label13.Text = "Label13"
        N1.SetBounds(90, 41, 60, 21) : N1.Minimum = 1 : N1.Maximum = 16384
        Label14.SetBounds(170, 44, 80, 20) : Label14.Text = "Label14"
        N2.SetBounds(252, 41, 60, 21) : N2.Minimum = 1 : N2.Maximum = 16384
        Label15.SetBounds(8, 72, 420, 18) : Label16.SetBounds(8, 90, 420, 18) : Label17.SetBounds(8, 108, 420, 18)
        TabPage1.Text = "TabPage1"
        TabPage1.Controls.AddRange(New Control() {Label12, TVR, PageTwoButton, Label13, N1, Label14, N2, Label15, Label16, Label17})

        ' Tab 2: a key column and a result column picked on their own.
        Label2.SetBounds(8, 12, 80, 20) : Label2.Text = "Label2"
        txtR2.SetBounds(90, 9, 280, 21) : txtR2.ReadOnly = True
        btnR2.SetBounds(376, 8, 58, 23) : btnR2.Text = "btnR2"
        Label3.SetBounds(8, 44, 80, 20) : Label3.Text = "Label3"
        txtR3.SetBounds(90, 41, 280, 21) : txtR3.ReadOnly = True
        btnR3.SetBounds(376, 40, 58, 23) : btnR3.Text = "btnR3"
        Label4.SetBounds(8, 72, 420, 18) : Label5.SetBounds(8, 90, 420, 18)
        Label6.SetBounds(8, 108, 420, 18) : Label7.SetBounds(8, 126, 420, 18)
        TabPage2.Text = "TabPage2"
        TabPage2.Controls.AddRange(New Control() {Label2, txtR2, btnR2, Label3, txtR3, btnR3, Label4, Label5, Label6, Label7})

        TabControl1.SetBounds(8, 62, 456, 176)
        TabControl1.TabPages.AddRange(New TabPage() {TabPage1, TabPage2})

        ' What a value that is not found becomes.
        GroupBox3.SetBounds(8, 242, 456, 70)
        Label8.SetBounds(10, 20, 100, 20) : Label8.Text = "Label8"
        RadioButton1.SetBounds(112, 18, 100, 22) : RadioButton1.Checked = True : RadioButton1.Text = "RadioButton1"
        RadioButton2.SetBounds(216, 18, 100, 22) : RadioButton2.Text = "RadioButton2"
        RadioButton3.SetBounds(320, 18, 100, 22) : RadioButton3.Text = "RadioButton3"
        Label9.SetBounds(10, 44, 140, 18) : Label10.SetBounds(150, 44, 140, 18) : Label11.SetBounds(290, 44, 140, 18)
        ' No handler stands for Button2 in any file.
        Button2.SetBounds(380, 42, 66, 23) : Button2.Visible = False
        GroupBox3.Controls.AddRange(New Control() {Label8, RadioButton1, RadioButton2, RadioButton3, Label9, Label10, Label11, Button2})

        ProgressBar1.SetBounds(8, 320, 456, 14) : ProgressBar1.Visible = False
        Button4.SetBounds(8, 342, 80, 28) : Button4.Text = "Button4"
        Button1.SetBounds(288, 342, 86, 28) : Button1.Text = "Button1"
        Button5.SetBounds(380, 342, 84, 28) : Button5.Text = "Button5"

        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(472, 378)
        Controls.AddRange(New Control() {GroupBox1, TabControl1, GroupBox3, ProgressBar1, Button4, Button1, Button5})
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "VlookupDialog"
        StartPosition = FormStartPosition.CenterScreen
        Text = ExcelTools.ExcelHelper.msgTitle
        ResumeLayout(False)
    End Sub
End Class
