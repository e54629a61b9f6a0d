Partial Public Class MergeToolForm
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Option5 = New System.Windows.Forms.RadioButton()
        Me.Option6 = New System.Windows.Forms.RadioButton()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.MergeHeaderCheck = New System.Windows.Forms.CheckBox()
        Me.Option4 = New System.Windows.Forms.RadioButton()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Option2 = New System.Windows.Forms.RadioButton()
        Me.Option1 = New System.Windows.Forms.RadioButton()
        Me.Option3 = New System.Windows.Forms.RadioButton()
        Me.VScroll1 = New System.Windows.Forms.VScrollBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.Check2 = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me._components)
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.BcszButton = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.常规合并 = New System.Windows.Forms.TabPage()
        Me.OptionCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.CzmlCheck = New System.Windows.Forms.CheckBox()
        Me.CwjjCheck = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.拼合式合并 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PH_FW2combo = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NumericTwo = New System.Windows.Forms.NumericUpDown()
        Me.NumericOne = New System.Windows.Forms.NumericUpDown()
        Me.FormulaTwoOption = New System.Windows.Forms.RadioButton()
        Me.FormulaOneOption = New System.Windows.Forms.RadioButton()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.PH_Combo1 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FormulaTwoSheets = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PH_LinkLabel = New System.Windows.Forms.LinkLabel()
        Me.CzmlOption = New System.Windows.Forms.CheckBox()
        Me.TitleCheckBox = New System.Windows.Forms.CheckBox()
        Me.PH_Check5 = New System.Windows.Forms.CheckBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.执行追加合并 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.PH_Check4 = New System.Windows.Forms.CheckBox()
        Me.PH_CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.PH_LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.ApplyCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PH_Noformat = New System.Windows.Forms.CheckBox()
        Me.PH_NoFormula = New System.Windows.Forms.CheckBox()
        Me.PH_AllStyle = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.常规合并.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.拼合式合并.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericTwo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericOne, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Option5)
        Me.Frame2.Controls.Add(Me.Option6)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(2, 230)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame2.Name = ResourceLoader.StringResources.GetString(17896)
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(484, 43)
        Me.Frame2.TabIndex = 7
        Me.Frame2.TabStop = False
        Me.Frame2.Text = CStr(GetResourceText(535774))
        '
        'Option5
        '
        Me.Option5.AutoSize = True
        Me.Option5.BackColor = System.Drawing.SystemColors.Control
        Me.Option5.Checked = True
        Me.Option5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option5.Location = New System.Drawing.Point(42, 21)
        Me.Option5.Margin = New System.Windows.Forms.Padding(2)
        Me.Option5.Name = ResourceLoader.StringResources.GetString(477682)
        Me.Option5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option5.Size = New System.Drawing.Size(71, 16)
        Me.Option5.TabIndex = 17
        Me.Option5.TabStop = True
        Me.Option5.Text = ResourceLoader.StringResources.GetString(535804)
        Me.Option5.UseVisualStyleBackColor = False
        '
        'Option6
        '
        Me.Option6.AutoSize = True
        Me.Option6.BackColor = System.Drawing.SystemColors.Control
        Me.Option6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option6.Location = New System.Drawing.Point(179, 20)
        Me.Option6.Margin = New System.Windows.Forms.Padding(2)
        Me.Option6.Name = ResourceLoader.StringResources.GetString(482860)
        Me.Option6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option6.Size = New System.Drawing.Size(71, 16)
        Me.Option6.TabIndex = 16
        Me.Option6.TabStop = True
        Me.Option6.Text = ResourceLoader.StringResources.GetString(535816)
        Me.Option6.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(356, 306)
        Me.Command2.Margin = New System.Windows.Forms.Padding(2)
        Me.Command2.Name = CStr(GetResourceText(17856))
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(82, 27)
        Me.Command2.TabIndex = 6
        Me.Command2.Text = CStr(GetResourceText(16674))
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(17, 306)
        Me.Command1.Margin = New System.Windows.Forms.Padding(2)
        Me.Command1.Name = ResourceLoader.StringResources.GetString(17876)
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(82, 27)
        Me.Command1.TabIndex = 5
        Me.Command1.Text = CStr(GetResourceText(2770))
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.MergeHeaderCheck)
        Me.Frame1.Controls.Add(Me.Option4)
        Me.Frame1.Controls.Add(Me.Text1)
        Me.Frame1.Controls.Add(Me.Option2)
        Me.Frame1.Controls.Add(Me.Option1)
        Me.Frame1.Controls.Add(Me.Option3)
        Me.Frame1.Controls.Add(Me.VScroll1)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Text2)
        Me.Frame1.Controls.Add(Me.Check1)
        Me.Frame1.Controls.Add(Me.Check2)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(2, 27)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame1.Name = ResourceLoader.StringResources.GetString(44254)
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(485, 142)
        Me.Frame1.TabIndex = 4
        Me.Frame1.TabStop = False
        Me.Frame1.Text = ResourceLoader.StringResources.GetString(535828)
        '
        'MergeHeaderCheck
        '
        Me.MergeHeaderCheck.AutoSize = True
        Me.MergeHeaderCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.MergeHeaderCheck.Location = New System.Drawing.Point(184, 91)
        Me.MergeHeaderCheck.Margin = New System.Windows.Forms.Padding(2)
        Me.MergeHeaderCheck.Name = ResourceLoader.StringResources.GetString(177026)
        Me.MergeHeaderCheck.Size = New System.Drawing.Size(72, 16)
        Me.MergeHeaderCheck.TabIndex = 29
        Me.MergeHeaderCheck.Text = CStr(GetResourceText(177034))
        Me.ToolTip1.SetToolTip(Me.MergeHeaderCheck, CStr(GetResourceText(177046)))
        Me.MergeHeaderCheck.UseVisualStyleBackColor = True
        Me.MergeHeaderCheck.Visible = False
        '
        'Option4
        '
        Me.Option4.AutoSize = True
        Me.Option4.BackColor = System.Drawing.SystemColors.Control
        Me.Option4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option4.Location = New System.Drawing.Point(7, 118)
        Me.Option4.Margin = New System.Windows.Forms.Padding(2)
        Me.Option4.Name = CStr(GetResourceText(156582))
        Me.Option4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option4.Size = New System.Drawing.Size(215, 16)
        Me.Option4.TabIndex = 30
        Me.Option4.TabStop = True
        Me.Option4.Text = ResourceLoader.StringResources.GetString(535842)
        Me.Option4.UseVisualStyleBackColor = False
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(151, 38)
        Me.Text1.Margin = New System.Windows.Forms.Padding(2)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = ResourceLoader.StringResources.GetString(24448)
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(28, 21)
        Me.Text1.TabIndex = 21
        Me.Text1.Text = ResourceLoader.StringResources.GetString(11056)
        Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Option2
        '
        Me.Option2.AutoSize = True
        Me.Option2.BackColor = System.Drawing.SystemColors.Control
        Me.Option2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option2.Location = New System.Drawing.Point(7, 40)
        Me.Option2.Margin = New System.Windows.Forms.Padding(2)
        Me.Option2.Name = ResourceLoader.StringResources.GetString(177550)
        Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option2.Size = New System.Drawing.Size(143, 16)
        Me.Option2.TabIndex = 27
        Me.Option2.TabStop = True
        Me.Option2.Text = ResourceLoader.StringResources.GetString(535878)
        Me.Option2.UseVisualStyleBackColor = False
        '
        'Option1
        '
        Me.Option1.AutoSize = True
        Me.Option1.BackColor = System.Drawing.SystemColors.Control
        Me.Option1.Checked = True
        Me.Option1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option1.Location = New System.Drawing.Point(7, 19)
        Me.Option1.Margin = New System.Windows.Forms.Padding(2)
        Me.Option1.Name = CStr(GetResourceText(177588))
        Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option1.Size = New System.Drawing.Size(209, 16)
        Me.Option1.TabIndex = 28
        Me.Option1.TabStop = True
        Me.Option1.Text = ResourceLoader.StringResources.GetString(535902)
        Me.Option1.UseVisualStyleBackColor = False
        '
        'Option3
        '
        Me.Option3.AutoSize = True
        Me.Option3.BackColor = System.Drawing.SystemColors.Control
        Me.Option3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option3.Location = New System.Drawing.Point(7, 66)
        Me.Option3.Margin = New System.Windows.Forms.Padding(2)
        Me.Option3.Name = ResourceLoader.StringResources.GetString(156612)
        Me.Option3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option3.Size = New System.Drawing.Size(227, 16)
        Me.Option3.TabIndex = 26
        Me.Option3.TabStop = True
        Me.Option3.Text = CStr(GetResourceText(535942))
        Me.Option3.UseVisualStyleBackColor = False
        '
        'VScroll1
        '
        Me.VScroll1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.VScroll1.LargeChange = 1
        Me.VScroll1.Location = New System.Drawing.Point(175, 39)
        Me.VScroll1.Maximum = 256
        Me.VScroll1.Minimum = 1
        Me.VScroll1.Name = CStr(GetResourceText(342018))
        Me.VScroll1.Size = New System.Drawing.Size(18, 17)
        Me.VScroll1.TabIndex = 20
        Me.VScroll1.TabStop = True
        Me.VScroll1.Value = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(196, 42)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = ResourceLoader.StringResources.GetString(2524)
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = ResourceLoader.StringResources.GetString(177576)
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.SystemColors.Window
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.Location = New System.Drawing.Point(22, 88)
        Me.Text2.Margin = New System.Windows.Forms.Padding(2)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = ResourceLoader.StringResources.GetString(24420)
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(159, 21)
        Me.Text2.TabIndex = 18
        Me.Text2.Visible = False
        '
        'Check1
        '
        Me.Check1.AutoSize = True
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(266, 40)
        Me.Check1.Margin = New System.Windows.Forms.Padding(2)
        Me.Check1.Name = ResourceLoader.StringResources.GetString(52340)
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check1.Size = New System.Drawing.Size(156, 16)
        Me.Check1.TabIndex = 17
        Me.Check1.Text = ResourceLoader.StringResources.GetString(535980)
        Me.Check1.UseVisualStyleBackColor = False
        Me.Check1.Visible = False
        '
        'Check2
        '
        Me.Check2.AutoSize = True
        Me.Check2.BackColor = System.Drawing.SystemColors.Control
        Me.Check2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check2.Location = New System.Drawing.Point(266, 90)
        Me.Check2.Margin = New System.Windows.Forms.Padding(2)
        Me.Check2.Name = ResourceLoader.StringResources.GetString(156378)
        Me.Check2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check2.Size = New System.Drawing.Size(156, 16)
        Me.Check2.TabIndex = 25
        Me.Check2.Text = CStr(GetResourceText(535980))
        Me.Check2.UseVisualStyleBackColor = False
        Me.Check2.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 20000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = ResourceLoader.StringResources.GetString(3290)
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox1.Location = New System.Drawing.Point(14, 282)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBox1.Name = ResourceLoader.StringResources.GetString(12528)
        Me.CheckBox1.Size = New System.Drawing.Size(210, 16)
        Me.CheckBox1.TabIndex = 8
        Me.CheckBox1.Text = ResourceLoader.StringResources.GetString(536006)
        Me.ToolTip1.SetToolTip(Me.CheckBox1, ResourceLoader.StringResources.GetString(536042))
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'BcszButton
        '
        Me.BcszButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.BcszButton.Location = New System.Drawing.Point(11, 100)
        Me.BcszButton.Margin = New System.Windows.Forms.Padding(2)
        Me.BcszButton.Name = CStr(GetResourceText(536156))
        Me.BcszButton.Size = New System.Drawing.Size(110, 23)
        Me.BcszButton.TabIndex = 30
        Me.BcszButton.Text = CStr(GetResourceText(536174))
        Me.ToolTip1.SetToolTip(Me.BcszButton, CStr(GetResourceText(536200)))
        Me.BcszButton.UseVisualStyleBackColor = True
        Me.BcszButton.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.常规合并)
        Me.TabControl1.Controls.Add(Me.拼合式合并)
        Me.TabControl1.Location = New System.Drawing.Point(2, 2)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabControl1.Name = ResourceLoader.StringResources.GetString(7320)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(499, 365)
        Me.TabControl1.TabIndex = 9
        '
        '常规合并
        '
        Me.常规合并.BackColor = System.Drawing.Color.White
        Me.常规合并.Controls.Add(Me.OptionCheckBox)
        Me.常规合并.Controls.Add(Me.GroupBox6)
        Me.常规合并.Controls.Add(Me.Button1)
        Me.常规合并.Controls.Add(Me.Label2)
        Me.常规合并.Controls.Add(Me.Frame1)
        Me.常规合并.Controls.Add(Me.CheckBox1)
        Me.常规合并.Controls.Add(Me.Command1)
        Me.常规合并.Controls.Add(Me.Frame2)
        Me.常规合并.Controls.Add(Me.Command2)
        Me.常规合并.Location = New System.Drawing.Point(4, 22)
        Me.常规合并.Margin = New System.Windows.Forms.Padding(2)
        Me.常规合并.Name = ResourceLoader.StringResources.GetString(513506)
        Me.常规合并.Padding = New System.Windows.Forms.Padding(2)
        Me.常规合并.Size = New System.Drawing.Size(491, 339)
        Me.常规合并.TabIndex = 0
        Me.常规合并.Text = CStr(GetResourceText(513506))
        '
        'OptionCheckBox
        '
        Me.OptionCheckBox.AutoSize = True
        Me.OptionCheckBox.Location = New System.Drawing.Point(290, 282)
        Me.OptionCheckBox.Name = ResourceLoader.StringResources.GetString(536256)
        Me.OptionCheckBox.Size = New System.Drawing.Size(72, 16)
        Me.OptionCheckBox.TabIndex = 21
        Me.OptionCheckBox.Text = ResourceLoader.StringResources.GetString(61784)
        Me.OptionCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.LinkLabel3)
        Me.GroupBox6.Controls.Add(Me.CzmlCheck)
        Me.GroupBox6.Controls.Add(Me.CwjjCheck)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 178)
        Me.GroupBox6.Name = ResourceLoader.StringResources.GetString(46692)
        Me.GroupBox6.Size = New System.Drawing.Size(480, 40)
        Me.GroupBox6.TabIndex = 20
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = ResourceLoader.StringResources.GetString(536270)
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(310, 18)
        Me.LinkLabel3.Name = ResourceLoader.StringResources.GetString(2918)
        Me.LinkLabel3.Size = New System.Drawing.Size(29, 12)
        Me.LinkLabel3.TabIndex = 3
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = ResourceLoader.StringResources.GetString(3080)
        '
        'CzmlCheck
        '
        Me.CzmlCheck.AutoSize = True
        Me.CzmlCheck.Enabled = False
        Me.CzmlCheck.Location = New System.Drawing.Point(175, 17)
        Me.CzmlCheck.Name = CStr(GetResourceText(22692))
        Me.CzmlCheck.Size = New System.Drawing.Size(84, 16)
        Me.CzmlCheck.TabIndex = 1
        Me.CzmlCheck.Text = CStr(GetResourceText(18568))
        Me.CzmlCheck.UseVisualStyleBackColor = True
        '
        'CwjjCheck
        '
        Me.CwjjCheck.AutoSize = True
        Me.CwjjCheck.Location = New System.Drawing.Point(9, 17)
        Me.CwjjCheck.Name = CStr(GetResourceText(182288))
        Me.CwjjCheck.Size = New System.Drawing.Size(144, 16)
        Me.CwjjCheck.TabIndex = 0
        Me.CwjjCheck.Text = ResourceLoader.StringResources.GetString(156836)
        Me.CwjjCheck.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(200, 306)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = ResourceLoader.StringResources.GetString(2752)
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(82, 27)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = ResourceLoader.StringResources.GetString(2804)
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font(ResourceLoader.StringResources.GetString(2690), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(4, 8)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = CStr(GetResourceText(2496))
        Me.Label2.Size = New System.Drawing.Size(341, 12)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = CStr(GetResourceText(536288))
        '
        '拼合式合并
        '
        Me.拼合式合并.BackColor = System.Drawing.Color.White
        Me.拼合式合并.Controls.Add(Me.GroupBox1)
        Me.拼合式合并.Controls.Add(Me.GroupBox2)
        Me.拼合式合并.Controls.Add(Me.PH_Check5)
        Me.拼合式合并.Controls.Add(Me.Button3)
        Me.拼合式合并.Controls.Add(Me.执行追加合并)
        Me.拼合式合并.Controls.Add(Me.Button2)
        Me.拼合式合并.Controls.Add(Me.PH_Check4)
        Me.拼合式合并.Controls.Add(Me.PH_CheckBox3)
        Me.拼合式合并.Controls.Add(Me.Frame4)
        Me.拼合式合并.Controls.Add(Me.Label3)
        Me.拼合式合并.Location = New System.Drawing.Point(4, 22)
        Me.拼合式合并.Margin = New System.Windows.Forms.Padding(2)
        Me.拼合式合并.Name = CStr(GetResourceText(536348))
        Me.拼合式合并.Padding = New System.Windows.Forms.Padding(2)
        Me.拼合式合并.Size = New System.Drawing.Size(491, 339)
        Me.拼合式合并.TabIndex = 1
        Me.拼合式合并.Text = ResourceLoader.StringResources.GetString(536362)
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.PH_FW2combo)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.BcszButton)
        Me.GroupBox1.Controls.Add(Me.NumericTwo)
        Me.GroupBox1.Controls.Add(Me.NumericOne)
        Me.GroupBox1.Controls.Add(Me.FormulaTwoOption)
        Me.GroupBox1.Controls.Add(Me.FormulaOneOption)
        Me.GroupBox1.Controls.Add(Me.LinkLabel1)
        Me.GroupBox1.Controls.Add(Me.PH_Combo1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.FormulaTwoSheets)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(2, 50)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = ResourceLoader.StringResources.GetString(2296)
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(487, 129)
        Me.GroupBox1.TabIndex = 25
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ResourceLoader.StringResources.GetString(156926)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(279, 74)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = ResourceLoader.StringResources.GetString(29812)
        Me.Label11.Size = New System.Drawing.Size(17, 12)
        Me.Label11.TabIndex = 38
        Me.Label11.Text = CStr(GetResourceText(6914))
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(208, 74)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = ResourceLoader.StringResources.GetString(30396)
        Me.Label10.Size = New System.Drawing.Size(17, 12)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = ResourceLoader.StringResources.GetString(10836)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(85, 73)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = CStr(GetResourceText(6802))
        Me.Label9.Size = New System.Drawing.Size(65, 12)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = CStr(GetResourceText(156946))
        '
        'PH_FW2combo
        '
        Me.PH_FW2combo.Cursor = System.Windows.Forms.Cursors.Default
        Me.PH_FW2combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PH_FW2combo.FormattingEnabled = True
        Me.PH_FW2combo.Location = New System.Drawing.Point(77, 39)
        Me.PH_FW2combo.Margin = New System.Windows.Forms.Padding(2)
        Me.PH_FW2combo.Name = CStr(GetResourceText(536402))
        Me.PH_FW2combo.Size = New System.Drawing.Size(175, 20)
        Me.PH_FW2combo.TabIndex = 26
        Me.PH_FW2combo.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font(CStr(GetResourceText(2690)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(127, 105)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = CStr(GetResourceText(2570))
        Me.Label6.Size = New System.Drawing.Size(305, 12)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = ResourceLoader.StringResources.GetString(536428)
        Me.Label6.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font(CStr(GetResourceText(2690)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(303, 73)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = ResourceLoader.StringResources.GetString(3026)
        Me.Label5.Size = New System.Drawing.Size(185, 12)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = ResourceLoader.StringResources.GetString(536482)
        '
        'NumericTwo
        '
        Me.NumericTwo.Location = New System.Drawing.Point(230, 70)
        Me.NumericTwo.Margin = New System.Windows.Forms.Padding(2)
        Me.NumericTwo.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.NumericTwo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericTwo.Name = CStr(GetResourceText(536518))
        Me.NumericTwo.Size = New System.Drawing.Size(45, 21)
        Me.NumericTwo.TabIndex = 29
        Me.NumericTwo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericTwo.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericOne
        '
        Me.NumericOne.Location = New System.Drawing.Point(35, 68)
        Me.NumericOne.Margin = New System.Windows.Forms.Padding(2)
        Me.NumericOne.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.NumericOne.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericOne.Name = CStr(GetResourceText(536532))
        Me.NumericOne.Size = New System.Drawing.Size(45, 21)
        Me.NumericOne.TabIndex = 28
        Me.NumericOne.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericOne.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'FormulaTwoOption
        '
        Me.FormulaTwoOption.AutoSize = True
        Me.FormulaTwoOption.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormulaTwoOption.Location = New System.Drawing.Point(144, 17)
        Me.FormulaTwoOption.Margin = New System.Windows.Forms.Padding(2)
        Me.FormulaTwoOption.Name = CStr(GetResourceText(536546))
        Me.FormulaTwoOption.Size = New System.Drawing.Size(107, 16)
        Me.FormulaTwoOption.TabIndex = 25
        Me.FormulaTwoOption.Text = CStr(GetResourceText(536562))
        Me.FormulaTwoOption.UseVisualStyleBackColor = True
        '
        'FormulaOneOption
        '
        Me.FormulaOneOption.AutoSize = True
        Me.FormulaOneOption.Checked = True
        Me.FormulaOneOption.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormulaOneOption.Location = New System.Drawing.Point(7, 18)
        Me.FormulaOneOption.Margin = New System.Windows.Forms.Padding(2)
        Me.FormulaOneOption.Name = ResourceLoader.StringResources.GetString(536580)
        Me.FormulaOneOption.Size = New System.Drawing.Size(95, 16)
        Me.FormulaOneOption.TabIndex = 24
        Me.FormulaOneOption.TabStop = True
        Me.FormulaOneOption.Text = CStr(GetResourceText(536596))
        Me.FormulaOneOption.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LinkLabel1.Font = New System.Drawing.Font(ResourceLoader.StringResources.GetString(2690), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(279, 19)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel1.Name = CStr(GetResourceText(2990))
        Me.LinkLabel1.Size = New System.Drawing.Size(83, 12)
        Me.LinkLabel1.TabIndex = 23
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = ResourceLoader.StringResources.GetString(536612)
        '
        'PH_Combo1
        '
        Me.PH_Combo1.BackColor = System.Drawing.SystemColors.Window
        Me.PH_Combo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PH_Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PH_Combo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PH_Combo1.Items.AddRange(New Object() {ResourceLoader.StringResources.GetString(156528), GetResourceText(156536)})
        Me.PH_Combo1.Location = New System.Drawing.Point(154, 70)
        Me.PH_Combo1.Margin = New System.Windows.Forms.Padding(2)
        Me.PH_Combo1.Name = ResourceLoader.StringResources.GetString(536630)
        Me.PH_Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PH_Combo1.Size = New System.Drawing.Size(48, 20)
        Me.PH_Combo1.TabIndex = 21
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(9, 73)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = ResourceLoader.StringResources.GetString(2698)
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = ResourceLoader.StringResources.GetString(109358)
        '
        'FormulaTwoSheets
        '
        Me.FormulaTwoSheets.AutoSize = True
        Me.FormulaTwoSheets.Location = New System.Drawing.Point(9, 43)
        Me.FormulaTwoSheets.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.FormulaTwoSheets.Name = CStr(GetResourceText(536652))
        Me.FormulaTwoSheets.Size = New System.Drawing.Size(77, 12)
        Me.FormulaTwoSheets.TabIndex = 27
        Me.FormulaTwoSheets.Text = ResourceLoader.StringResources.GetString(265326)
        Me.FormulaTwoSheets.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.PH_LinkLabel)
        Me.GroupBox2.Controls.Add(Me.CzmlOption)
        Me.GroupBox2.Controls.Add(Me.TitleCheckBox)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 177)
        Me.GroupBox2.Name = CStr(GetResourceText(2548))
        Me.GroupBox2.Size = New System.Drawing.Size(489, 40)
        Me.GroupBox2.TabIndex = 43
        Me.GroupBox2.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 17)
        Me.Label7.Name = CStr(GetResourceText(7160))
        Me.Label7.Size = New System.Drawing.Size(89, 12)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = ResourceLoader.StringResources.GetString(22086)
        '
        'PH_LinkLabel
        '
        Me.PH_LinkLabel.AutoSize = True
        Me.PH_LinkLabel.Location = New System.Drawing.Point(411, 18)
        Me.PH_LinkLabel.Name = ResourceLoader.StringResources.GetString(536666)
        Me.PH_LinkLabel.Size = New System.Drawing.Size(29, 12)
        Me.PH_LinkLabel.TabIndex = 3
        Me.PH_LinkLabel.TabStop = True
        Me.PH_LinkLabel.Text = CStr(GetResourceText(3080))
        '
        'CzmlOption
        '
        Me.CzmlOption.AutoSize = True
        Me.CzmlOption.Enabled = False
        Me.CzmlOption.Location = New System.Drawing.Point(304, 16)
        Me.CzmlOption.Name = ResourceLoader.StringResources.GetString(536694)
        Me.CzmlOption.Size = New System.Drawing.Size(84, 16)
        Me.CzmlOption.TabIndex = 1
        Me.CzmlOption.Text = CStr(GetResourceText(18568))
        Me.CzmlOption.UseVisualStyleBackColor = True
        '
        'TitleCheckBox
        '
        Me.TitleCheckBox.AutoSize = True
        Me.TitleCheckBox.Location = New System.Drawing.Point(119, 16)
        Me.TitleCheckBox.Name = CStr(GetResourceText(536712))
        Me.TitleCheckBox.Size = New System.Drawing.Size(144, 16)
        Me.TitleCheckBox.TabIndex = 0
        Me.TitleCheckBox.Text = CStr(GetResourceText(156836))
        Me.TitleCheckBox.UseVisualStyleBackColor = True
        '
        'PH_Check5
        '
        Me.PH_Check5.AutoSize = True
        Me.PH_Check5.Cursor = System.Windows.Forms.Cursors.Default
        Me.PH_Check5.Location = New System.Drawing.Point(14, 282)
        Me.PH_Check5.Margin = New System.Windows.Forms.Padding(2)
        Me.PH_Check5.Name = ResourceLoader.StringResources.GetString(536730)
        Me.PH_Check5.Size = New System.Drawing.Size(270, 16)
        Me.PH_Check5.TabIndex = 42
        Me.PH_Check5.Text = CStr(GetResourceText(157098))
        Me.PH_Check5.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button3.Location = New System.Drawing.Point(172, 305)
        Me.Button3.Margin = New System.Windows.Forms.Padding(2)
        Me.Button3.Name = ResourceLoader.StringResources.GetString(2820)
        Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button3.Size = New System.Drawing.Size(77, 28)
        Me.Button3.TabIndex = 34
        Me.Button3.Text = ResourceLoader.StringResources.GetString(2804)
        Me.Button3.UseVisualStyleBackColor = False
        '
        '执行追加合并
        '
        Me.执行追加合并.BackColor = System.Drawing.SystemColors.Control
        Me.执行追加合并.Cursor = System.Windows.Forms.Cursors.Default
        Me.执行追加合并.ForeColor = System.Drawing.SystemColors.ControlText
        Me.执行追加合并.Location = New System.Drawing.Point(37, 306)
        Me.执行追加合并.Margin = New System.Windows.Forms.Padding(2)
        Me.执行追加合并.Name = ResourceLoader.StringResources.GetString(536752)
        Me.执行追加合并.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.执行追加合并.Size = New System.Drawing.Size(76, 27)
        Me.执行追加合并.TabIndex = 32
        Me.执行追加合并.Text = ResourceLoader.StringResources.GetString(2770)
        Me.执行追加合并.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(297, 305)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.Button2.Name = ResourceLoader.StringResources.GetString(2786)
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button2.Size = New System.Drawing.Size(76, 27)
        Me.Button2.TabIndex = 33
        Me.Button2.Text = ResourceLoader.StringResources.GetString(2838)
        Me.Button2.UseVisualStyleBackColor = False
        '
        'PH_Check4
        '
        Me.PH_Check4.AutoSize = True
        Me.PH_Check4.Cursor = System.Windows.Forms.Cursors.Default
        Me.PH_Check4.Location = New System.Drawing.Point(219, 262)
        Me.PH_Check4.Margin = New System.Windows.Forms.Padding(2)
        Me.PH_Check4.Name = CStr(GetResourceText(536768))
        Me.PH_Check4.Size = New System.Drawing.Size(180, 16)
        Me.PH_Check4.TabIndex = 31
        Me.PH_Check4.Text = CStr(GetResourceText(536790))
        Me.PH_Check4.UseVisualStyleBackColor = True
        '
        'PH_CheckBox3
        '
        Me.PH_CheckBox3.AutoSize = True
        Me.PH_CheckBox3.BackColor = System.Drawing.SystemColors.Control
        Me.PH_CheckBox3.Checked = True
        Me.PH_CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PH_CheckBox3.Cursor = System.Windows.Forms.Cursors.Default
        Me.PH_CheckBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PH_CheckBox3.Location = New System.Drawing.Point(14, 262)
        Me.PH_CheckBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.PH_CheckBox3.Name = ResourceLoader.StringResources.GetString(536820)
        Me.PH_CheckBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PH_CheckBox3.Size = New System.Drawing.Size(192, 16)
        Me.PH_CheckBox3.TabIndex = 30
        Me.PH_CheckBox3.Text = ResourceLoader.StringResources.GetString(536848)
        Me.PH_CheckBox3.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.PH_LinkLabel2)
        Me.Frame4.Controls.Add(Me.ApplyCheckBox)
        Me.Frame4.Controls.Add(Me.Label8)
        Me.Frame4.Controls.Add(Me.PH_Noformat)
        Me.Frame4.Controls.Add(Me.PH_NoFormula)
        Me.Frame4.Controls.Add(Me.PH_AllStyle)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(2, 215)
        Me.Frame4.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame4.Name = CStr(GetResourceText(156348))
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(487, 38)
        Me.Frame4.TabIndex = 28
        Me.Frame4.TabStop = False
        '
        'PH_LinkLabel2
        '
        Me.PH_LinkLabel2.AutoSize = True
        Me.PH_LinkLabel2.Location = New System.Drawing.Point(409, 15)
        Me.PH_LinkLabel2.Name = CStr(GetResourceText(536880))
        Me.PH_LinkLabel2.Size = New System.Drawing.Size(29, 12)
        Me.PH_LinkLabel2.TabIndex = 23
        Me.PH_LinkLabel2.TabStop = True
        Me.PH_LinkLabel2.Text = ResourceLoader.StringResources.GetString(3080)
        '
        'ApplyCheckBox
        '
        Me.ApplyCheckBox.AutoSize = True
        Me.ApplyCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.ApplyCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ApplyCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ApplyCheckBox.Location = New System.Drawing.Point(311, 14)
        Me.ApplyCheckBox.Margin = New System.Windows.Forms.Padding(2)
        Me.ApplyCheckBox.Name = ResourceLoader.StringResources.GetString(536910)
        Me.ApplyCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApplyCheckBox.Size = New System.Drawing.Size(84, 16)
        Me.ApplyCheckBox.TabIndex = 22
        Me.ApplyCheckBox.Text = ResourceLoader.StringResources.GetString(536928)
        Me.ApplyCheckBox.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 17)
        Me.Label8.Name = ResourceLoader.StringResources.GetString(6898)
        Me.Label8.Size = New System.Drawing.Size(65, 12)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = ResourceLoader.StringResources.GetString(21980)
        '
        'PH_Noformat
        '
        Me.PH_Noformat.AutoSize = True
        Me.PH_Noformat.BackColor = System.Drawing.SystemColors.Control
        Me.PH_Noformat.Cursor = System.Windows.Forms.Cursors.Default
        Me.PH_Noformat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PH_Noformat.Location = New System.Drawing.Point(156, 15)
        Me.PH_Noformat.Margin = New System.Windows.Forms.Padding(2)
        Me.PH_Noformat.Name = CStr(GetResourceText(536942))
        Me.PH_Noformat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PH_Noformat.Size = New System.Drawing.Size(72, 16)
        Me.PH_Noformat.TabIndex = 20
        Me.PH_Noformat.Text = ResourceLoader.StringResources.GetString(61742)
        Me.PH_Noformat.UseVisualStyleBackColor = False
        '
        'PH_NoFormula
        '
        Me.PH_NoFormula.AutoSize = True
        Me.PH_NoFormula.BackColor = System.Drawing.SystemColors.Control
        Me.PH_NoFormula.Checked = True
        Me.PH_NoFormula.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PH_NoFormula.Cursor = System.Windows.Forms.Cursors.Default
        Me.PH_NoFormula.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PH_NoFormula.Location = New System.Drawing.Point(235, 15)
        Me.PH_NoFormula.Margin = New System.Windows.Forms.Padding(2)
        Me.PH_NoFormula.Name = CStr(GetResourceText(536968))
        Me.PH_NoFormula.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PH_NoFormula.Size = New System.Drawing.Size(72, 16)
        Me.PH_NoFormula.TabIndex = 19
        Me.PH_NoFormula.Text = CStr(GetResourceText(61784))
        Me.PH_NoFormula.UseVisualStyleBackColor = False
        '
        'PH_AllStyle
        '
        Me.PH_AllStyle.AutoSize = True
        Me.PH_AllStyle.BackColor = System.Drawing.SystemColors.Control
        Me.PH_AllStyle.Cursor = System.Windows.Forms.Cursors.Default
        Me.PH_AllStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PH_AllStyle.Location = New System.Drawing.Point(79, 15)
        Me.PH_AllStyle.Margin = New System.Windows.Forms.Padding(2)
        Me.PH_AllStyle.Name = ResourceLoader.StringResources.GetString(536996)
        Me.PH_AllStyle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PH_AllStyle.Size = New System.Drawing.Size(72, 16)
        Me.PH_AllStyle.TabIndex = 18
        Me.PH_AllStyle.Text = ResourceLoader.StringResources.GetString(156410)
        Me.PH_AllStyle.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font(ResourceLoader.StringResources.GetString(2690), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(4, 6)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = ResourceLoader.StringResources.GetString(2462)
        Me.Label3.Size = New System.Drawing.Size(329, 36)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = ResourceLoader.StringResources.GetString(537022)
        '
        'MergeToolForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Command2
        Me.ClientSize = New System.Drawing.Size(501, 367)
        Me.Controls.Add(Me.TabControl1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = CStr(GetResourceText(440786))
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceLoader.StringResources.GetString(329680)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.常规合并.ResumeLayout(False)
        Me.常规合并.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.拼合式合并.ResumeLayout(False)
        Me.拼合式合并.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericTwo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericOne, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
