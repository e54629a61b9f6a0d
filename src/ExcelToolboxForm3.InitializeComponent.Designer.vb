Partial Class ExcelToolboxForm3
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.PageGeneral = New System.Windows.Forms.TabPage()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.BackupCheck = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PageOptions = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ChkChange = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.T4 = New System.Windows.Forms.TabPage()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.RadioFold = New System.Windows.Forms.RadioButton()
        Me.Radiofiles = New System.Windows.Forms.RadioButton()
        Me.Czml = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.SC_R2 = New System.Windows.Forms.RadioButton()
        Me.SC_R1 = New System.Windows.Forms.RadioButton()
        Me.SC_text = New System.Windows.Forms.TextBox()
        Me.PageTools = New System.Windows.Forms.TabPage()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cClearFormat = New System.Windows.Forms.CheckBox()
        Me.cClearFormula = New System.Windows.Forms.CheckBox()
        Me.cWDdisplay = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.WD_wjj = New System.Windows.Forms.RadioButton()
        Me.WD_dwd = New System.Windows.Forms.RadioButton()
        Me.TabControl1.SuspendLayout()
        Me.PageGeneral.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PageOptions.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.T4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.PageTools.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        Me.TabControl1.Controls.Add(Me.PageGeneral)
        Me.TabControl1.Controls.Add(Me.PageOptions)
        Me.TabControl1.Controls.Add(Me.T4)
        Me.TabControl1.Controls.Add(Me.PageTools)
        Me.TabControl1.ItemSize = New System.Drawing.Size(84, 25)
        Me.TabControl1.Location = New System.Drawing.Point(3, 1)
        Me.TabControl1.Name = ResourceLoader.StringResources.GetString(7320)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(568, 225)
        Me.TabControl1.TabIndex = 0
        Me.PageGeneral.BackColor = ColorSlots.GetValue(ColorSlots.Window)
        Me.PageGeneral.Controls.Add(Me.Button7)
        Me.PageGeneral.Controls.Add(Me.Button6)
        Me.PageGeneral.Controls.Add(Me.Button4)
        Me.PageGeneral.Controls.Add(Me.BackupCheck)
        Me.PageGeneral.Controls.Add(Me.Label3)
        Me.PageGeneral.Controls.Add(Me.Button10)
        Me.PageGeneral.Controls.Add(Me.GroupBox1)
        Me.PageGeneral.Controls.Add(Me.Button9)
        Me.PageGeneral.Controls.Add(Me.Button5)
        Me.PageGeneral.Controls.Add(Me.ListBox1)
        Me.PageGeneral.Controls.Add(Me.Label2)
        Me.PageGeneral.Controls.Add(Me.Label1)
        Me.PageGeneral.Location = New System.Drawing.Point(4, 29)
        Me.PageGeneral.Name = ResourceLoader.StringResources.GetString(52332)
        Me.PageGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.PageGeneral.Size = New System.Drawing.Size(560, 192)
        Me.PageGeneral.TabIndex = 0
        Me.PageGeneral.Text = ResourceLoader.StringResources.GetString(60162)
        Me.Button7.Location = New System.Drawing.Point(463, 102)
        Me.Button7.Name = ResourceLoader.StringResources.GetString(60178)
        Me.Button7.Size = New System.Drawing.Size(73, 24)
        Me.Button7.TabIndex = 34
        Me.Button7.Text = ResourceLoader.StringResources.GetString(60196)
        Me.ToolTip1.SetToolTip(Me.Button7, ResourceLoader.StringResources.GetString(60212))
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button6.Location = New System.Drawing.Point(463, 75)
        Me.Button6.Name = ResourceLoader.StringResources.GetString(48410)
        Me.Button6.Size = New System.Drawing.Size(73, 24)
        Me.Button6.TabIndex = 33
        Me.Button6.Text = ResourceLoader.StringResources.GetString(60282)
        Me.ToolTip1.SetToolTip(Me.Button6, ResourceLoader.StringResources.GetString(60298))
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button4.Location = New System.Drawing.Point(463, 50)
        Me.Button4.Name = ResourceLoader.StringResources.GetString(6742)
        Me.Button4.Size = New System.Drawing.Size(73, 24)
        Me.Button4.TabIndex = 32
        Me.Button4.Text = ResourceLoader.StringResources.GetString(60356)
        Me.ToolTip1.SetToolTip(Me.Button4, ResourceLoader.StringResources.GetString(60372))
        Me.Button4.UseVisualStyleBackColor = True
        Me.BackupCheck.AutoSize = True
        Me.BackupCheck.Location = New System.Drawing.Point(134, 135)
        Me.BackupCheck.Name = ResourceLoader.StringResources.GetString(60400)
        Me.BackupCheck.Size = New System.Drawing.Size(240, 16)
        Me.BackupCheck.TabIndex = 31
        Me.BackupCheck.Text = ResourceLoader.StringResources.GetString(60416)
        Me.BackupCheck.UseVisualStyleBackColor = True
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(2, 30)
        Me.Label3.Name = ResourceLoader.StringResources.GetString(2462)
        Me.Label3.Size = New System.Drawing.Size(557, 12)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = ResourceLoader.StringResources.GetString(60456)
        Me.Button10.Location = New System.Drawing.Point(384, 102)
        Me.Button10.Name = ResourceLoader.StringResources.GetString(60556)
        Me.Button10.Size = New System.Drawing.Size(73, 24)
        Me.Button10.TabIndex = 29
        Me.Button10.Text = ResourceLoader.StringResources.GetString(60576)
        Me.ToolTip1.SetToolTip(Me.Button10, ResourceLoader.StringResources.GetString(60592))
        Me.Button10.UseVisualStyleBackColor = True
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 149)
        Me.GroupBox1.Name = ResourceLoader.StringResources.GetString(2296)
        Me.GroupBox1.Size = New System.Drawing.Size(541, 40)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 17)
        Me.Label4.Name = ResourceLoader.StringResources.GetString(2698)
        Me.Label4.Size = New System.Drawing.Size(101, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = ResourceLoader.StringResources.GetString(60622)
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Cursor = CursorSlots.GetValue(CursorSlots.Default)
        Me.RadioButton4.Location = New System.Drawing.Point(239, 15)
        Me.RadioButton4.Name = ResourceLoader.StringResources.GetString(27678)
        Me.RadioButton4.Size = New System.Drawing.Size(191, 16)
        Me.RadioButton4.TabIndex = 1
        Me.RadioButton4.Text = ResourceLoader.StringResources.GetString(38596)
        Me.RadioButton4.UseVisualStyleBackColor = True
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Cursor = CursorSlots.GetValue(CursorSlots.Default)
        Me.RadioButton3.Location = New System.Drawing.Point(124, 15)
        Me.RadioButton3.Name = ResourceLoader.StringResources.GetString(27454)
        Me.RadioButton3.Size = New System.Drawing.Size(77, 16)
        Me.RadioButton3.TabIndex = 0
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = ResourceLoader.StringResources.GetString(38668)
        Me.RadioButton3.UseVisualStyleBackColor = True
        Me.Button9.Location = New System.Drawing.Point(384, 77)
        Me.Button9.Name = ResourceLoader.StringResources.GetString(60642)
        Me.Button9.Size = New System.Drawing.Size(73, 24)
        Me.Button9.TabIndex = 28
        Me.Button9.Text = ResourceLoader.StringResources.GetString(42748)
        Me.ToolTip1.SetToolTip(Me.Button9, ResourceLoader.StringResources.GetString(60660))
        Me.Button9.UseVisualStyleBackColor = True
        Me.Button5.Location = New System.Drawing.Point(384, 51)
        Me.Button5.Name = ResourceLoader.StringResources.GetString(7022)
        Me.Button5.Size = New System.Drawing.Size(73, 24)
        Me.Button5.TabIndex = 27
        Me.Button5.Text = ResourceLoader.StringResources.GetString(60694)
        Me.ToolTip1.SetToolTip(Me.Button5, ResourceLoader.StringResources.GetString(60710))
        Me.Button5.UseVisualStyleBackColor = True
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(122, 52)
        Me.ListBox1.Name = ResourceLoader.StringResources.GetString(60746)
        Me.ListBox1.Size = New System.Drawing.Size(255, 76)
        Me.ListBox1.TabIndex = 2
        Me.Label2.Location = New System.Drawing.Point(54, 63)
        Me.Label2.Name = ResourceLoader.StringResources.GetString(2496)
        Me.Label2.Size = New System.Drawing.Size(59, 49)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = ResourceLoader.StringResources.GetString(60766)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 11)
        Me.Label1.Name = ResourceLoader.StringResources.GetString(2524)
        Me.Label1.Size = New System.Drawing.Size(485, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = ResourceLoader.StringResources.GetString(60794)
        Me.PageOptions.BackColor = ColorSlots.GetValue(ColorSlots.Window)
        Me.PageOptions.Controls.Add(Me.GroupBox3)
        Me.PageOptions.Controls.Add(Me.Label7)
        Me.PageOptions.Controls.Add(Me.Label5)
        Me.PageOptions.Controls.Add(Me.GroupBox2)
        Me.PageOptions.Controls.Add(Me.Label6)
        Me.PageOptions.Location = New System.Drawing.Point(4, 29)
        Me.PageOptions.Name = ResourceLoader.StringResources.GetString(52314)
        Me.PageOptions.Size = New System.Drawing.Size(560, 192)
        Me.PageOptions.TabIndex = 3
        Me.PageOptions.Text = ResourceLoader.StringResources.GetString(60880)
        Me.GroupBox3.Controls.Add(Me.ChkChange)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 125)
        Me.GroupBox3.Name = ResourceLoader.StringResources.GetString(2854)
        Me.GroupBox3.Size = New System.Drawing.Size(503, 60)
        Me.GroupBox3.TabIndex = 35
        Me.GroupBox3.TabStop = False
        Me.ChkChange.AutoSize = True
        Me.ChkChange.Checked = True
        Me.ChkChange.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkChange.Location = New System.Drawing.Point(7, 37)
        Me.ChkChange.Name = ResourceLoader.StringResources.GetString(60894)
        Me.ChkChange.Size = New System.Drawing.Size(378, 16)
        Me.ChkChange.TabIndex = 37
        Me.ChkChange.Text = ResourceLoader.StringResources.GetString(60916)
        Me.ChkChange.UseVisualStyleBackColor = True
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 16)
        Me.Label9.Name = ResourceLoader.StringResources.GetString(6802)
        Me.Label9.Size = New System.Drawing.Size(431, 12)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = ResourceLoader.StringResources.GetString(60992)
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = ColorSlots.GetValue(ColorSlots.HotTrack)
        Me.Label7.Location = New System.Drawing.Point(14, 49)
        Me.Label7.Name = ResourceLoader.StringResources.GetString(7160)
        Me.Label7.Size = New System.Drawing.Size(467, 24)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = ResourceLoader.StringResources.GetString(61074)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 27)
        Me.Label5.Name = ResourceLoader.StringResources.GetString(3026)
        Me.Label5.Size = New System.Drawing.Size(347, 12)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = ResourceLoader.StringResources.GetString(61192)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 80)
        Me.GroupBox2.Name = ResourceLoader.StringResources.GetString(2548)
        Me.GroupBox2.Size = New System.Drawing.Size(503, 43)
        Me.GroupBox2.TabIndex = 32
        Me.GroupBox2.TabStop = False
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 20)
        Me.Label8.Name = ResourceLoader.StringResources.GetString(6898)
        Me.Label8.Size = New System.Drawing.Size(149, 12)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = ResourceLoader.StringResources.GetString(61258)
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Cursor = CursorSlots.GetValue(CursorSlots.Default)
        Me.RadioButton2.Location = New System.Drawing.Point(333, 18)
        Me.RadioButton2.Name = ResourceLoader.StringResources.GetString(24246)
        Me.RadioButton2.Size = New System.Drawing.Size(143, 16)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = ResourceLoader.StringResources.GetString(61286)
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Cursor = CursorSlots.GetValue(CursorSlots.Default)
        Me.RadioButton1.Location = New System.Drawing.Point(161, 18)
        Me.RadioButton1.Name = ResourceLoader.StringResources.GetString(24294)
        Me.RadioButton1.Size = New System.Drawing.Size(143, 16)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.Text = ResourceLoader.StringResources.GetString(61310)
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 11)
        Me.Label6.Name = ResourceLoader.StringResources.GetString(2570)
        Me.Label6.Size = New System.Drawing.Size(473, 12)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = ResourceLoader.StringResources.GetString(61334)
        Me.T4.BackColor = ColorSlots.GetValue(ColorSlots.Window)
        Me.T4.Controls.Add(Me.Label16)
        Me.T4.Controls.Add(Me.GroupBox6)
        Me.T4.Controls.Add(Me.GroupBox5)
        Me.T4.Location = New System.Drawing.Point(4, 29)
        Me.T4.Name = ResourceLoader.StringResources.GetString(61422)
        Me.T4.Size = New System.Drawing.Size(560, 192)
        Me.T4.TabIndex = 4
        Me.T4.Text = ResourceLoader.StringResources.GetString(61430)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font(ResourceLoader.StringResources.GetString(2690), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label16.Location = New System.Drawing.Point(12, 14)
        Me.Label16.Name = ResourceLoader.StringResources.GetString(30594)
        Me.Label16.Size = New System.Drawing.Size(525, 12)
        Me.Label16.TabIndex = 37
        Me.Label16.Text = ResourceLoader.StringResources.GetString(61444)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.RadioFold)
        Me.GroupBox6.Controls.Add(Me.Radiofiles)
        Me.GroupBox6.Controls.Add(Me.Czml)
        Me.GroupBox6.Location = New System.Drawing.Point(10, 29)
        Me.GroupBox6.Name = ResourceLoader.StringResources.GetString(46692)
        Me.GroupBox6.Size = New System.Drawing.Size(545, 44)
        Me.GroupBox6.TabIndex = 39
        Me.GroupBox6.TabStop = False
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(12, 20)
        Me.Label17.Name = ResourceLoader.StringResources.GetString(30482)
        Me.Label17.Size = New System.Drawing.Size(89, 12)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = ResourceLoader.StringResources.GetString(22086)
        Me.RadioFold.AutoSize = True
        Me.RadioFold.Location = New System.Drawing.Point(247, 18)
        Me.RadioFold.Name = ResourceLoader.StringResources.GetString(22646)
        Me.RadioFold.Size = New System.Drawing.Size(83, 16)
        Me.RadioFold.TabIndex = 3
        Me.RadioFold.Text = ResourceLoader.StringResources.GetString(18508)
        Me.RadioFold.UseVisualStyleBackColor = True
        Me.Radiofiles.AutoSize = True
        Me.Radiofiles.Checked = True
        Me.Radiofiles.Location = New System.Drawing.Point(110, 18)
        Me.Radiofiles.Name = ResourceLoader.StringResources.GetString(22668)
        Me.Radiofiles.Size = New System.Drawing.Size(95, 16)
        Me.Radiofiles.TabIndex = 2
        Me.Radiofiles.TabStop = True
        Me.Radiofiles.Text = ResourceLoader.StringResources.GetString(22136)
        Me.Radiofiles.UseVisualStyleBackColor = True
        Me.Czml.AutoSize = True
        Me.Czml.Enabled = False
        Me.Czml.Location = New System.Drawing.Point(388, 19)
        Me.Czml.Name = ResourceLoader.StringResources.GetString(22692)
        Me.Czml.Size = New System.Drawing.Size(84, 16)
        Me.Czml.TabIndex = 1
        Me.Czml.Text = ResourceLoader.StringResources.GetString(18568)
        Me.Czml.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.SC_R2)
        Me.GroupBox5.Controls.Add(Me.SC_R1)
        Me.GroupBox5.Controls.Add(Me.SC_text)
        Me.GroupBox5.Location = New System.Drawing.Point(10, 78)
        Me.GroupBox5.Name = ResourceLoader.StringResources.GetString(41074)
        Me.GroupBox5.Size = New System.Drawing.Size(545, 111)
        Me.GroupBox5.TabIndex = 38
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = ResourceLoader.StringResources.GetString(61532)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(14, 93)
        Me.Label14.Name = ResourceLoader.StringResources.GetString(30744)
        Me.Label14.Size = New System.Drawing.Size(389, 12)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = ResourceLoader.StringResources.GetString(38464)
        Me.SC_R2.AutoSize = True
        Me.SC_R2.Location = New System.Drawing.Point(247, 19)
        Me.SC_R2.Name = ResourceLoader.StringResources.GetString(61556)
        Me.SC_R2.Size = New System.Drawing.Size(179, 16)
        Me.SC_R2.TabIndex = 39
        Me.SC_R2.Text = ResourceLoader.StringResources.GetString(61570)
        Me.SC_R2.UseVisualStyleBackColor = True
        Me.SC_R1.AutoSize = True
        Me.SC_R1.Checked = True
        Me.SC_R1.Location = New System.Drawing.Point(14, 19)
        Me.SC_R1.Name = ResourceLoader.StringResources.GetString(61600)
        Me.SC_R1.Size = New System.Drawing.Size(131, 16)
        Me.SC_R1.TabIndex = 38
        Me.SC_R1.TabStop = True
        Me.SC_R1.Text = ResourceLoader.StringResources.GetString(61614)
        Me.SC_R1.UseVisualStyleBackColor = True
        Me.SC_text.BackColor = ColorSlots.GetValue(ColorSlots.ButtonFace)
        Me.SC_text.Location = New System.Drawing.Point(10, 41)
        Me.SC_text.Multiline = True
        Me.SC_text.Name = ResourceLoader.StringResources.GetString(61636)
        Me.SC_text.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.SC_text.Size = New System.Drawing.Size(529, 44)
        Me.SC_text.TabIndex = 37
        Me.PageTools.BackColor = ColorSlots.GetValue(ColorSlots.Window)
        Me.PageTools.Controls.Add(Me.LinkLabel1)
        Me.PageTools.Controls.Add(Me.Label11)
        Me.PageTools.Controls.Add(Me.GroupBox7)
        Me.PageTools.Controls.Add(Me.GroupBox8)
        Me.PageTools.Controls.Add(Me.GroupBox4)
        Me.PageTools.Controls.Add(Me.Label15)
        Me.PageTools.Controls.Add(Me.Label10)
        Me.PageTools.Location = New System.Drawing.Point(4, 29)
        Me.PageTools.Name = ResourceLoader.StringResources.GetString(61654)
        Me.PageTools.Size = New System.Drawing.Size(560, 192)
        Me.PageTools.TabIndex = 2
        Me.PageTools.Text = ResourceLoader.StringResources.GetString(61662)
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = ColorSlots.GetValue(ColorSlots.Blue)
        Me.Label13.Location = New System.Drawing.Point(313, 17)
        Me.Label13.Name = ResourceLoader.StringResources.GetString(30800)
        Me.Label13.Size = New System.Drawing.Size(209, 12)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = ResourceLoader.StringResources.GetString(61676)
        Me.cClearFormat.AutoSize = True
        Me.cClearFormat.Location = New System.Drawing.Point(315, 16)
        Me.cClearFormat.Name = ResourceLoader.StringResources.GetString(61714)
        Me.cClearFormat.Size = New System.Drawing.Size(72, 16)
        Me.cClearFormat.TabIndex = 39
        Me.cClearFormat.Text = ResourceLoader.StringResources.GetString(61742)
        Me.cClearFormat.UseVisualStyleBackColor = True
        Me.cClearFormula.AutoSize = True
        Me.cClearFormula.Checked = True
        Me.cClearFormula.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cClearFormula.Location = New System.Drawing.Point(212, 16)
        Me.cClearFormula.Name = ResourceLoader.StringResources.GetString(61754)
        Me.cClearFormula.Size = New System.Drawing.Size(72, 16)
        Me.cClearFormula.TabIndex = 38
        Me.cClearFormula.Text = ResourceLoader.StringResources.GetString(61784)
        Me.cClearFormula.UseVisualStyleBackColor = True
        Me.cWDdisplay.AutoSize = True
        Me.cWDdisplay.Checked = True
        Me.cWDdisplay.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cWDdisplay.Location = New System.Drawing.Point(12, 16)
        Me.cWDdisplay.Name = ResourceLoader.StringResources.GetString(61796)
        Me.cWDdisplay.Size = New System.Drawing.Size(192, 16)
        Me.cWDdisplay.TabIndex = 37
        Me.cWDdisplay.Text = ResourceLoader.StringResources.GetString(61820)
        Me.cWDdisplay.UseVisualStyleBackColor = True
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.RadioButton6)
        Me.GroupBox4.Controls.Add(Me.RadioButton5)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 143)
        Me.GroupBox4.Name = ResourceLoader.StringResources.GetString(38772)
        Me.GroupBox4.Size = New System.Drawing.Size(541, 39)
        Me.GroupBox4.TabIndex = 35
        Me.GroupBox4.TabStop = False
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(14, 17)
        Me.Label12.Name = ResourceLoader.StringResources.GetString(30844)
        Me.Label12.Size = New System.Drawing.Size(101, 12)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = ResourceLoader.StringResources.GetString(60622)
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Cursor = CursorSlots.GetValue(CursorSlots.Default)
        Me.RadioButton6.Location = New System.Drawing.Point(315, 15)
        Me.RadioButton6.Name = ResourceLoader.StringResources.GetString(46568)
        Me.RadioButton6.Size = New System.Drawing.Size(191, 16)
        Me.RadioButton6.TabIndex = 1
        Me.RadioButton6.Text = ResourceLoader.StringResources.GetString(38596)
        Me.RadioButton6.UseVisualStyleBackColor = True
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Checked = True
        Me.RadioButton5.Cursor = CursorSlots.GetValue(CursorSlots.Default)
        Me.RadioButton5.Location = New System.Drawing.Point(127, 15)
        Me.RadioButton5.Name = ResourceLoader.StringResources.GetString(61852)
        Me.RadioButton5.Size = New System.Drawing.Size(77, 16)
        Me.RadioButton5.TabIndex = 0
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = ResourceLoader.StringResources.GetString(38668)
        Me.RadioButton5.UseVisualStyleBackColor = True
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(383, 53)
        Me.LinkLabel1.Name = ResourceLoader.StringResources.GetString(2990)
        Me.LinkLabel1.Size = New System.Drawing.Size(125, 12)
        Me.LinkLabel1.TabIndex = 34
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = ResourceLoader.StringResources.GetString(61880)
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, ResourceLoader.StringResources.GetString(61880))
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 51)
        Me.Label11.Name = ResourceLoader.StringResources.GetString(29812)
        Me.Label11.Size = New System.Drawing.Size(329, 24)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = ResourceLoader.StringResources.GetString(61904)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 9)
        Me.Label10.Name = ResourceLoader.StringResources.GetString(30396)
        Me.Label10.Size = New System.Drawing.Size(389, 12)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = ResourceLoader.StringResources.GetString(62050)
        Me.Button1.Location = New System.Drawing.Point(262, 242)
        Me.Button1.Name = ResourceLoader.StringResources.GetString(2752)
        Me.Button1.Size = New System.Drawing.Size(83, 28)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = ResourceLoader.StringResources.GetString(62118)
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button2.Location = New System.Drawing.Point(371, 242)
        Me.Button2.Name = ResourceLoader.StringResources.GetString(2786)
        Me.Button2.Size = New System.Drawing.Size(75, 28)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = ResourceLoader.StringResources.GetString(2804)
        Me.ToolTip1.SetToolTip(Me.Button2, ResourceLoader.StringResources.GetString(52472))
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3.Location = New System.Drawing.Point(473, 242)
        Me.Button3.Name = ResourceLoader.StringResources.GetString(2820)
        Me.Button3.Size = New System.Drawing.Size(75, 28)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = ResourceLoader.StringResources.GetString(2838)
        Me.ToolTip1.SetToolTip(Me.Button3, ResourceLoader.StringResources.GetString(62138))
        Me.Button3.UseVisualStyleBackColor = True
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = ResourceLoader.StringResources.GetString(3290)
        Me.ProgressBar1.Location = New System.Drawing.Point(3, 227)
        Me.ProgressBar1.Name = ResourceLoader.StringResources.GetString(2662)
        Me.ProgressBar1.Size = New System.Drawing.Size(566, 10)
        Me.ProgressBar1.TabIndex = 6
        Me.ProgressBar1.Visible = False
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(10, 30)
        Me.Label15.Name = ResourceLoader.StringResources.GetString(30702)
        Me.Label15.Size = New System.Drawing.Size(449, 12)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = ResourceLoader.StringResources.GetString(62146)
        Me.GroupBox7.Controls.Add(Me.cWDdisplay)
        Me.GroupBox7.Controls.Add(Me.cClearFormula)
        Me.GroupBox7.Controls.Add(Me.cClearFormat)
        Me.GroupBox7.Location = New System.Drawing.Point(10, 73)
        Me.GroupBox7.Name = ResourceLoader.StringResources.GetString(46916)
        Me.GroupBox7.Size = New System.Drawing.Size(541, 38)
        Me.GroupBox7.TabIndex = 40
        Me.GroupBox7.TabStop = False
        Me.GroupBox8.Controls.Add(Me.WD_dwd)
        Me.GroupBox8.Controls.Add(Me.WD_wjj)
        Me.GroupBox8.Controls.Add(Me.Label18)
        Me.GroupBox8.Controls.Add(Me.Label13)
        Me.GroupBox8.Location = New System.Drawing.Point(10, 109)
        Me.GroupBox8.Name = ResourceLoader.StringResources.GetString(46994)
        Me.GroupBox8.Size = New System.Drawing.Size(541, 36)
        Me.GroupBox8.TabIndex = 41
        Me.GroupBox8.TabStop = False
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(7, 16)
        Me.Label18.Name = ResourceLoader.StringResources.GetString(47194)
        Me.Label18.Size = New System.Drawing.Size(101, 12)
        Me.Label18.TabIndex = 37
        Me.Label18.Text = ResourceLoader.StringResources.GetString(62224)
        Me.WD_wjj.AutoSize = True
        Me.WD_wjj.Checked = True
        Me.WD_wjj.Location = New System.Drawing.Point(115, 14)
        Me.WD_wjj.Name = ResourceLoader.StringResources.GetString(62244)
        Me.WD_wjj.Size = New System.Drawing.Size(83, 16)
        Me.WD_wjj.TabIndex = 38
        Me.WD_wjj.TabStop = True
        Me.WD_wjj.Text = ResourceLoader.StringResources.GetString(18508)
        Me.WD_wjj.UseVisualStyleBackColor = True
        Me.WD_dwd.AutoSize = True
        Me.WD_dwd.Location = New System.Drawing.Point(212, 15)
        Me.WD_dwd.Name = ResourceLoader.StringResources.GetString(62260)
        Me.WD_dwd.Size = New System.Drawing.Size(95, 16)
        Me.WD_dwd.TabIndex = 39
        Me.WD_dwd.TabStop = True
        Me.WD_dwd.Text = ResourceLoader.StringResources.GetString(22136)
        Me.WD_dwd.UseVisualStyleBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button3
        Me.ClientSize = New System.Drawing.Size(574, 275)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Cursor = CursorSlots.GetValue(CursorSlots.Default)
        Me.MaximizeBox = False
        Me.Name = ResourceLoader.StringResources.GetString(62276)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceLoader.StringResources.GetString(62290)
        Me.TabControl1.ResumeLayout(False)
        Me.PageGeneral.ResumeLayout(False)
        Me.PageGeneral.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PageOptions.ResumeLayout(False)
        Me.PageOptions.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.T4.ResumeLayout(False)
        Me.T4.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.PageTools.ResumeLayout(False)
        Me.PageTools.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

End Class
