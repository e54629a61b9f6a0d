Partial Class ExcelToolboxForm14
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ExcelToolboxForm14))
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.chkOnlyVisible = New System.Windows.Forms.CheckBox()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.MhToggle = New System.Windows.Forms.CheckBox()
        Me.Option2 = New System.Windows.Forms.RadioButton()
        Me.Option1 = New System.Windows.Forms.RadioButton()
        Me.Option3 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ActionButton = New System.Windows.Forms.Button()
        Me.ActionTextBox = New System.Windows.Forms.TextBox()
        Me.ActionCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PreviewButton = New System.Windows.Forms.Button()
        Me.ScaleTextBox = New System.Windows.Forms.TextBox()
        Me.ScaleCheckBox = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BordersTextBox = New System.Windows.Forms.TextBox()
        Me.ShowBordersCheckBox = New System.Windows.Forms.CheckBox()
        Me.OrientationComboBox = New System.Windows.Forms.ComboBox()
        Me.VerticalCenterCheckBox = New System.Windows.Forms.CheckBox()
        Me.AllPagesCheckBox = New System.Windows.Forms.CheckBox()
        Me.HorizontalCenterCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ValueText = New System.Windows.Forms.TextBox()
        Me.MarginUnitBox = New System.Windows.Forms.TextBox()
        Me.vRIGHT = New System.Windows.Forms.TextBox()
        Me.vLEFT = New System.Windows.Forms.TextBox()
        Me.BottomMarginBox = New System.Windows.Forms.TextBox()
        Me.vTOP = New System.Windows.Forms.TextBox()
        Me.EnableYjToggle = New System.Windows.Forms.CheckBox()
        Me.EnableYmToggle = New System.Windows.Forms.CheckBox()
        Me.cRIGHT = New System.Windows.Forms.CheckBox()
        Me.cLEFT = New System.Windows.Forms.CheckBox()
        Me.BottomBorderToggle = New System.Windows.Forms.CheckBox()
        Me.cTOP = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.SpacingSpinner = New System.Windows.Forms.NumericUpDown()
        Me.SpacingToggle = New System.Windows.Forms.CheckBox()
        Me.SwgToggle = New System.Windows.Forms.CheckBox()
        Me.SwkToggle = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PortraitRadioButton = New System.Windows.Forms.RadioButton()
        Me.ZxOption = New System.Windows.Forms.RadioButton()
        Me.HxOption = New System.Windows.Forms.RadioButton()
        Me.BlackAndWhiteCheck = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.chkClearYJ = New System.Windows.Forms.CheckBox()
        Me.chkClearYM = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.YJright = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.YJmiddle = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.FooterLeftTextBox = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.YMright = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.YMmiddle = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.YMleft = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MyContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.带换行符的示例ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.页眉页脚中使用图片示例ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.CzmlCheckBox = New System.Windows.Forms.CheckBox()
        Me.ExtraCheckBox = New System.Windows.Forms.CheckBox()
        Me.Frame1.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.SpacingSpinner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MyContextMenu.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.chkOnlyVisible)
        Me.Frame1.Controls.Add(Me.Text2)
        Me.Frame1.Controls.Add(Me.NumericUpDown1)
        Me.Frame1.Controls.Add(Me.MhToggle)
        Me.Frame1.Controls.Add(Me.Option2)
        Me.Frame1.Controls.Add(Me.Option1)
        Me.Frame1.Controls.Add(Me.Option3)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(3, 7)
        Me.Frame1.Name = ResourceLoader.StringResources.MNqA3mNKj59(44254)
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(606, 102)
        Me.Frame1.TabIndex = 11
        Me.Frame1.TabStop = False
        Me.Frame1.Text = ResourceLoader.StringResources.MNqA3mNKj59(180348)
        Me.chkOnlyVisible.AutoSize = True
        Me.chkOnlyVisible.Location = New System.Drawing.Point(11, 76)
        Me.chkOnlyVisible.Name = CStr(GetResourceText(180362))
        Me.chkOnlyVisible.Size = New System.Drawing.Size(120, 16)
        Me.chkOnlyVisible.TabIndex = 31
        Me.chkOnlyVisible.Text = CStr(GetResourceText(180394))
        Me.chkOnlyVisible.UseVisualStyleBackColor = True
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.SystemColors.Window
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.Location = New System.Drawing.Point(281, 47)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = CStr(GetResourceText(24420))
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(211, 21)
        Me.Text2.TabIndex = 18
        Me.Text2.Visible = False
        Me.NumericUpDown1.Cursor = System.Windows.Forms.Cursors.Default
        Me.NumericUpDown1.Location = New System.Drawing.Point(414, 21)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = CStr(GetResourceText(20466))
        Me.NumericUpDown1.Size = New System.Drawing.Size(66, 21)
        Me.NumericUpDown1.TabIndex = 30
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.MhToggle.AutoSize = True
        Me.MhToggle.Cursor = System.Windows.Forms.Cursors.Default
        Me.MhToggle.Location = New System.Drawing.Point(498, 49)
        Me.MhToggle.Name = ResourceLoader.StringResources.MNqA3mNKj59(177026)
        Me.MhToggle.Size = New System.Drawing.Size(72, 16)
        Me.MhToggle.TabIndex = 29
        Me.MhToggle.Text = ResourceLoader.StringResources.MNqA3mNKj59(177034)
        Me.MhToggle.UseVisualStyleBackColor = True
        Me.MhToggle.Visible = False
        Me.Option2.AutoSize = True
        Me.Option2.BackColor = System.Drawing.SystemColors.Control
        Me.Option2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option2.Location = New System.Drawing.Point(272, 23)
        Me.Option2.Name = CStr(GetResourceText(177550))
        Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option2.Size = New System.Drawing.Size(149, 16)
        Me.Option2.TabIndex = 27
        Me.Option2.TabStop = True
        Me.Option2.Text = CStr(GetResourceText(180414))
        Me.Option2.UseVisualStyleBackColor = False
        Me.Option1.AutoSize = True
        Me.Option1.BackColor = System.Drawing.SystemColors.Control
        Me.Option1.Checked = True
        Me.Option1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option1.Location = New System.Drawing.Point(8, 23)
        Me.Option1.Name = CStr(GetResourceText(177588))
        Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option1.Size = New System.Drawing.Size(257, 16)
        Me.Option1.TabIndex = 28
        Me.Option1.TabStop = True
        Me.Option1.Text = CStr(GetResourceText(180440))
        Me.Option1.UseVisualStyleBackColor = False
        Me.Option3.AutoSize = True
        Me.Option3.BackColor = System.Drawing.SystemColors.Control
        Me.Option3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option3.Location = New System.Drawing.Point(8, 49)
        Me.Option3.Name = ResourceLoader.StringResources.MNqA3mNKj59(156612)
        Me.Option3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option3.Size = New System.Drawing.Size(275, 16)
        Me.Option3.TabIndex = 26
        Me.Option3.TabStop = True
        Me.Option3.Text = CStr(GetResourceText(180488))
        Me.Option3.UseVisualStyleBackColor = False
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(484, 24)
        Me.Label1.Name = CStr(GetResourceText(2524))
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(113, 12)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = CStr(GetResourceText(180534))
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(326, 425)
        Me.Command1.Name = ResourceLoader.StringResources.MNqA3mNKj59(17876)
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(78, 29)
        Me.Command1.TabIndex = 12
        Me.Command1.Text = ResourceLoader.StringResources.MNqA3mNKj59(2770)
        Me.Command1.UseVisualStyleBackColor = False
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(518, 425)
        Me.Command2.Name = CStr(GetResourceText(17856))
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(85, 29)
        Me.Command2.TabIndex = 13
        Me.Command2.Text = ResourceLoader.StringResources.MNqA3mNKj59(16674)
        Me.Command2.UseVisualStyleBackColor = False
        Me.GroupBox1.Controls.Add(Me.ActionButton)
        Me.GroupBox1.Controls.Add(Me.ActionTextBox)
        Me.GroupBox1.Controls.Add(Me.ActionCheckBox)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.PreviewButton)
        Me.GroupBox1.Controls.Add(Me.ScaleTextBox)
        Me.GroupBox1.Controls.Add(Me.ScaleCheckBox)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.BordersTextBox)
        Me.GroupBox1.Controls.Add(Me.ShowBordersCheckBox)
        Me.GroupBox1.Controls.Add(Me.OrientationComboBox)
        Me.GroupBox1.Controls.Add(Me.VerticalCenterCheckBox)
        Me.GroupBox1.Controls.Add(Me.AllPagesCheckBox)
        Me.GroupBox1.Controls.Add(Me.HorizontalCenterCheckBox)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.BlackAndWhiteCheck)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 124)
        Me.GroupBox1.Name = ResourceLoader.StringResources.MNqA3mNKj59(2296)
        Me.GroupBox1.Size = New System.Drawing.Size(606, 201)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ResourceLoader.StringResources.MNqA3mNKj59(180556)
        Me.ActionButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ActionButton.Location = New System.Drawing.Point(519, 172)
        Me.ActionButton.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton.Name = ResourceLoader.StringResources.MNqA3mNKj59(180574)
        Me.ActionButton.Size = New System.Drawing.Size(20, 22)
        Me.ActionButton.TabIndex = 21
        Me.ActionButton.Text = CStr(GetResourceText(7040))
        Me.ActionButton.UseVisualStyleBackColor = True
        Me.ActionTextBox.BackColor = WindowColorSlots.RunSlot(WindowColorSlots.Window)
        Me.ActionTextBox.Location = New System.Drawing.Point(379, 174)
        Me.ActionTextBox.Name = ResourceLoader.StringResources.MNqA3mNKj59(180588)
        Me.ActionTextBox.Size = New System.Drawing.Size(135, 21)
        Me.ActionTextBox.TabIndex = 20
        Me.ActionTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ActionCheckBox.AutoSize = True
        Me.ActionCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ActionCheckBox.Location = New System.Drawing.Point(287, 177)
        Me.ActionCheckBox.Name = CStr(GetResourceText(180604))
        Me.ActionCheckBox.Size = New System.Drawing.Size(90, 16)
        Me.ActionCheckBox.TabIndex = 19
        Me.ActionCheckBox.Text = CStr(GetResourceText(180618))
        Me.ActionCheckBox.UseVisualStyleBackColor = True
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(289, 150)
        Me.Label11.Name = ResourceLoader.StringResources.MNqA3mNKj59(29812)
        Me.Label11.Size = New System.Drawing.Size(305, 12)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = ResourceLoader.StringResources.MNqA3mNKj59(180634)
        Me.PreviewButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.PreviewButton.Location = New System.Drawing.Point(250, 172)
        Me.PreviewButton.Margin = New System.Windows.Forms.Padding(2)
        Me.PreviewButton.Name = ResourceLoader.StringResources.MNqA3mNKj59(180688)
        Me.PreviewButton.Size = New System.Drawing.Size(20, 22)
        Me.PreviewButton.TabIndex = 17
        Me.PreviewButton.Text = CStr(GetResourceText(7040))
        Me.PreviewButton.UseVisualStyleBackColor = True
        Me.ScaleTextBox.BackColor = WindowColorSlots.RunSlot(WindowColorSlots.Window)
        Me.ScaleTextBox.Location = New System.Drawing.Point(110, 172)
        Me.ScaleTextBox.Name = ResourceLoader.StringResources.MNqA3mNKj59(180702)
        Me.ScaleTextBox.Size = New System.Drawing.Size(135, 21)
        Me.ScaleTextBox.TabIndex = 16
        Me.ScaleTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ScaleCheckBox.AutoSize = True
        Me.ScaleCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleCheckBox.Location = New System.Drawing.Point(8, 175)
        Me.ScaleCheckBox.Name = ResourceLoader.StringResources.MNqA3mNKj59(180718)
        Me.ScaleCheckBox.Size = New System.Drawing.Size(90, 16)
        Me.ScaleCheckBox.TabIndex = 15
        Me.ScaleCheckBox.Text = ResourceLoader.StringResources.MNqA3mNKj59(180732)
        Me.ScaleCheckBox.UseVisualStyleBackColor = True
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.Location = New System.Drawing.Point(250, 145)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = CStr(GetResourceText(2752))
        Me.Button1.Size = New System.Drawing.Size(20, 22)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = CStr(GetResourceText(7040))
        Me.Button1.UseVisualStyleBackColor = True
        Me.BordersTextBox.BackColor = WindowColorSlots.RunSlot(WindowColorSlots.Window)
        Me.BordersTextBox.Location = New System.Drawing.Point(110, 146)
        Me.BordersTextBox.Name = ResourceLoader.StringResources.MNqA3mNKj59(180748)
        Me.BordersTextBox.Size = New System.Drawing.Size(135, 21)
        Me.BordersTextBox.TabIndex = 13
        Me.BordersTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ShowBordersCheckBox.AutoSize = True
        Me.ShowBordersCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ShowBordersCheckBox.Location = New System.Drawing.Point(8, 150)
        Me.ShowBordersCheckBox.Name = CStr(GetResourceText(180762))
        Me.ShowBordersCheckBox.Size = New System.Drawing.Size(96, 16)
        Me.ShowBordersCheckBox.TabIndex = 12
        Me.ShowBordersCheckBox.Text = ResourceLoader.StringResources.MNqA3mNKj59(180774)
        Me.ShowBordersCheckBox.UseVisualStyleBackColor = True
        Me.OrientationComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.OrientationComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OrientationComboBox.FormattingEnabled = True
        Me.OrientationComboBox.Location = New System.Drawing.Point(352, 113)
        Me.OrientationComboBox.Name = ResourceLoader.StringResources.MNqA3mNKj59(180790)
        Me.OrientationComboBox.Size = New System.Drawing.Size(115, 20)
        Me.OrientationComboBox.TabIndex = 11
        Me.VerticalCenterCheckBox.AutoSize = True
        Me.VerticalCenterCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.VerticalCenterCheckBox.Location = New System.Drawing.Point(268, 117)
        Me.VerticalCenterCheckBox.Name = CStr(GetResourceText(180802))
        Me.VerticalCenterCheckBox.Size = New System.Drawing.Size(78, 16)
        Me.VerticalCenterCheckBox.TabIndex = 10
        Me.VerticalCenterCheckBox.Text = ResourceLoader.StringResources.MNqA3mNKj59(180814)
        Me.VerticalCenterCheckBox.UseVisualStyleBackColor = True
        Me.AllPagesCheckBox.AutoSize = True
        Me.AllPagesCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.AllPagesCheckBox.Location = New System.Drawing.Point(90, 118)
        Me.AllPagesCheckBox.Name = CStr(GetResourceText(180828))
        Me.AllPagesCheckBox.Size = New System.Drawing.Size(72, 16)
        Me.AllPagesCheckBox.TabIndex = 9
        Me.AllPagesCheckBox.Text = ResourceLoader.StringResources.MNqA3mNKj59(180840)
        Me.AllPagesCheckBox.UseVisualStyleBackColor = True
        Me.HorizontalCenterCheckBox.AutoSize = True
        Me.HorizontalCenterCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.HorizontalCenterCheckBox.Location = New System.Drawing.Point(12, 118)
        Me.HorizontalCenterCheckBox.Name = ResourceLoader.StringResources.MNqA3mNKj59(180852)
        Me.HorizontalCenterCheckBox.Size = New System.Drawing.Size(72, 16)
        Me.HorizontalCenterCheckBox.TabIndex = 8
        Me.HorizontalCenterCheckBox.Text = CStr(GetResourceText(180864))
        Me.HorizontalCenterCheckBox.UseVisualStyleBackColor = True
        Me.GroupBox4.Controls.Add(Me.ValueText)
        Me.GroupBox4.Controls.Add(Me.MarginUnitBox)
        Me.GroupBox4.Controls.Add(Me.vRIGHT)
        Me.GroupBox4.Controls.Add(Me.vLEFT)
        Me.GroupBox4.Controls.Add(Me.BottomMarginBox)
        Me.GroupBox4.Controls.Add(Me.vTOP)
        Me.GroupBox4.Controls.Add(Me.EnableYjToggle)
        Me.GroupBox4.Controls.Add(Me.EnableYmToggle)
        Me.GroupBox4.Controls.Add(Me.cRIGHT)
        Me.GroupBox4.Controls.Add(Me.cLEFT)
        Me.GroupBox4.Controls.Add(Me.BottomBorderToggle)
        Me.GroupBox4.Controls.Add(Me.cTOP)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 67)
        Me.GroupBox4.Name = CStr(GetResourceText(38772))
        Me.GroupBox4.Size = New System.Drawing.Size(594, 45)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = ResourceLoader.StringResources.MNqA3mNKj59(180876)
        Me.ValueText.Location = New System.Drawing.Point(547, 16)
        Me.ValueText.Name = ResourceLoader.StringResources.MNqA3mNKj59(180902)
        Me.ValueText.Size = New System.Drawing.Size(41, 21)
        Me.ValueText.TabIndex = 17
        Me.ValueText.Text = CStr(GetResourceText(11056))
        Me.ValueText.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MarginUnitBox.Location = New System.Drawing.Point(442, 16)
        Me.MarginUnitBox.Name = CStr(GetResourceText(180912))
        Me.MarginUnitBox.Size = New System.Drawing.Size(41, 21)
        Me.MarginUnitBox.TabIndex = 16
        Me.MarginUnitBox.Text = CStr(GetResourceText(11056))
        Me.MarginUnitBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.vRIGHT.Location = New System.Drawing.Point(334, 16)
        Me.vRIGHT.Name = CStr(GetResourceText(180922))
        Me.vRIGHT.Size = New System.Drawing.Size(41, 21)
        Me.vRIGHT.TabIndex = 15
        Me.vRIGHT.Text = ResourceLoader.StringResources.MNqA3mNKj59(40850)
        Me.vRIGHT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.vLEFT.Location = New System.Drawing.Point(226, 17)
        Me.vLEFT.Name = CStr(GetResourceText(180938))
        Me.vLEFT.Size = New System.Drawing.Size(41, 21)
        Me.vLEFT.TabIndex = 14
        Me.vLEFT.Text = ResourceLoader.StringResources.MNqA3mNKj59(40850)
        Me.vLEFT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.BottomMarginBox.Location = New System.Drawing.Point(137, 17)
        Me.BottomMarginBox.Name = ResourceLoader.StringResources.MNqA3mNKj59(180952)
        Me.BottomMarginBox.Size = New System.Drawing.Size(41, 21)
        Me.BottomMarginBox.TabIndex = 13
        Me.BottomMarginBox.Text = ResourceLoader.StringResources.MNqA3mNKj59(40850)
        Me.BottomMarginBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.vTOP.Location = New System.Drawing.Point(46, 19)
        Me.vTOP.Name = CStr(GetResourceText(180964))
        Me.vTOP.Size = New System.Drawing.Size(41, 21)
        Me.vTOP.TabIndex = 12
        Me.vTOP.Text = CStr(GetResourceText(40850))
        Me.vTOP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.EnableYjToggle.AutoSize = True
        Me.EnableYjToggle.Cursor = System.Windows.Forms.Cursors.Default
        Me.EnableYjToggle.Location = New System.Drawing.Point(497, 18)
        Me.EnableYjToggle.Name = CStr(GetResourceText(180976))
        Me.EnableYjToggle.Size = New System.Drawing.Size(60, 16)
        Me.EnableYjToggle.TabIndex = 11
        Me.EnableYjToggle.Text = CStr(GetResourceText(180984))
        Me.EnableYjToggle.UseVisualStyleBackColor = True
        Me.EnableYmToggle.AutoSize = True
        Me.EnableYmToggle.Cursor = System.Windows.Forms.Cursors.Default
        Me.EnableYmToggle.Location = New System.Drawing.Point(392, 18)
        Me.EnableYmToggle.Name = ResourceLoader.StringResources.MNqA3mNKj59(180994)
        Me.EnableYmToggle.Size = New System.Drawing.Size(60, 16)
        Me.EnableYmToggle.TabIndex = 9
        Me.EnableYmToggle.Text = CStr(GetResourceText(181002))
        Me.EnableYmToggle.UseVisualStyleBackColor = True
        Me.cRIGHT.AutoSize = True
        Me.cRIGHT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cRIGHT.Location = New System.Drawing.Point(292, 18)
        Me.cRIGHT.Name = ResourceLoader.StringResources.MNqA3mNKj59(181012)
        Me.cRIGHT.Size = New System.Drawing.Size(48, 16)
        Me.cRIGHT.TabIndex = 7
        Me.cRIGHT.Text = ResourceLoader.StringResources.MNqA3mNKj59(181028)
        Me.cRIGHT.UseVisualStyleBackColor = True
        Me.cLEFT.AutoSize = True
        Me.cLEFT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cLEFT.Location = New System.Drawing.Point(187, 19)
        Me.cLEFT.Name = ResourceLoader.StringResources.MNqA3mNKj59(181036)
        Me.cLEFT.Size = New System.Drawing.Size(48, 16)
        Me.cLEFT.TabIndex = 5
        Me.cLEFT.Text = ResourceLoader.StringResources.MNqA3mNKj59(181050)
        Me.cLEFT.UseVisualStyleBackColor = True
        Me.BottomBorderToggle.AutoSize = True
        Me.BottomBorderToggle.Cursor = System.Windows.Forms.Cursors.Default
        Me.BottomBorderToggle.Location = New System.Drawing.Point(96, 19)
        Me.BottomBorderToggle.Name = ResourceLoader.StringResources.MNqA3mNKj59(181058)
        Me.BottomBorderToggle.Size = New System.Drawing.Size(48, 16)
        Me.BottomBorderToggle.TabIndex = 3
        Me.BottomBorderToggle.Text = ResourceLoader.StringResources.MNqA3mNKj59(181070)
        Me.BottomBorderToggle.UseVisualStyleBackColor = True
        Me.cTOP.AutoSize = True
        Me.cTOP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cTOP.Location = New System.Drawing.Point(4, 21)
        Me.cTOP.Name = CStr(GetResourceText(181078))
        Me.cTOP.Size = New System.Drawing.Size(48, 16)
        Me.cTOP.TabIndex = 0
        Me.cTOP.Text = ResourceLoader.StringResources.MNqA3mNKj59(181090)
        Me.cTOP.UseVisualStyleBackColor = True
        Me.GroupBox3.Controls.Add(Me.SpacingSpinner)
        Me.GroupBox3.Controls.Add(Me.SpacingToggle)
        Me.GroupBox3.Controls.Add(Me.SwgToggle)
        Me.GroupBox3.Controls.Add(Me.SwkToggle)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Location = New System.Drawing.Point(200, 20)
        Me.GroupBox3.Name = ResourceLoader.StringResources.MNqA3mNKj59(2854)
        Me.GroupBox3.Size = New System.Drawing.Size(394, 40)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = ResourceLoader.StringResources.MNqA3mNKj59(181098)
        Me.SpacingSpinner.Cursor = System.Windows.Forms.Cursors.Default
        Me.SpacingSpinner.Location = New System.Drawing.Point(86, 16)
        Me.SpacingSpinner.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.SpacingSpinner.Name = ResourceLoader.StringResources.MNqA3mNKj59(181108)
        Me.SpacingSpinner.Size = New System.Drawing.Size(44, 21)
        Me.SpacingSpinner.TabIndex = 1
        Me.SpacingSpinner.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SpacingToggle.AutoSize = True
        Me.SpacingToggle.Cursor = System.Windows.Forms.Cursors.Default
        Me.SpacingToggle.Location = New System.Drawing.Point(5, 18)
        Me.SpacingToggle.Name = ResourceLoader.StringResources.MNqA3mNKj59(181122)
        Me.SpacingToggle.Size = New System.Drawing.Size(84, 16)
        Me.SpacingToggle.TabIndex = 6
        Me.SpacingToggle.Text = ResourceLoader.StringResources.MNqA3mNKj59(181136)
        Me.SpacingToggle.UseVisualStyleBackColor = True
        Me.SwgToggle.AutoSize = True
        Me.SwgToggle.Cursor = System.Windows.Forms.Cursors.Default
        Me.SwgToggle.Location = New System.Drawing.Point(303, 18)
        Me.SwgToggle.Name = ResourceLoader.StringResources.MNqA3mNKj59(181150)
        Me.SwgToggle.Size = New System.Drawing.Size(78, 16)
        Me.SwgToggle.TabIndex = 5
        Me.SwgToggle.Text = ResourceLoader.StringResources.MNqA3mNKj59(181160)
        Me.SwgToggle.UseVisualStyleBackColor = True
        Me.SwkToggle.AutoSize = True
        Me.SwkToggle.Cursor = System.Windows.Forms.Cursors.Default
        Me.SwkToggle.Location = New System.Drawing.Point(198, 18)
        Me.SwkToggle.Name = CStr(GetResourceText(181174))
        Me.SwkToggle.Size = New System.Drawing.Size(78, 16)
        Me.SwkToggle.TabIndex = 4
        Me.SwkToggle.Text = ResourceLoader.StringResources.MNqA3mNKj59(181184)
        Me.SwkToggle.UseVisualStyleBackColor = True
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(128, 20)
        Me.Label3.Name = ResourceLoader.StringResources.MNqA3mNKj59(2462)
        Me.Label3.Size = New System.Drawing.Size(11, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = ResourceLoader.StringResources.MNqA3mNKj59(55776)
        Me.GroupBox2.Controls.Add(Me.PortraitRadioButton)
        Me.GroupBox2.Controls.Add(Me.ZxOption)
        Me.GroupBox2.Controls.Add(Me.HxOption)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 20)
        Me.GroupBox2.Name = CStr(GetResourceText(2548))
        Me.GroupBox2.Size = New System.Drawing.Size(192, 40)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = CStr(GetResourceText(181198))
        Me.PortraitRadioButton.AutoSize = True
        Me.PortraitRadioButton.Checked = True
        Me.PortraitRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.PortraitRadioButton.Location = New System.Drawing.Point(12, 17)
        Me.PortraitRadioButton.Name = CStr(GetResourceText(181212))
        Me.PortraitRadioButton.Size = New System.Drawing.Size(71, 16)
        Me.PortraitRadioButton.TabIndex = 2
        Me.PortraitRadioButton.TabStop = True
        Me.PortraitRadioButton.Text = CStr(GetResourceText(181220))
        Me.PortraitRadioButton.UseVisualStyleBackColor = True
        Me.ZxOption.AutoSize = True
        Me.ZxOption.Cursor = System.Windows.Forms.Cursors.Default
        Me.ZxOption.Location = New System.Drawing.Point(88, 17)
        Me.ZxOption.Name = ResourceLoader.StringResources.MNqA3mNKj59(181232)
        Me.ZxOption.Size = New System.Drawing.Size(47, 16)
        Me.ZxOption.TabIndex = 1
        Me.ZxOption.Text = CStr(GetResourceText(181240))
        Me.ZxOption.UseVisualStyleBackColor = True
        Me.HxOption.AutoSize = True
        Me.HxOption.Cursor = System.Windows.Forms.Cursors.Default
        Me.HxOption.Location = New System.Drawing.Point(138, 18)
        Me.HxOption.Name = CStr(GetResourceText(181248))
        Me.HxOption.Size = New System.Drawing.Size(47, 16)
        Me.HxOption.TabIndex = 0
        Me.HxOption.Text = ResourceLoader.StringResources.MNqA3mNKj59(181256)
        Me.HxOption.UseVisualStyleBackColor = True
        Me.BlackAndWhiteCheck.AutoSize = True
        Me.BlackAndWhiteCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.BlackAndWhiteCheck.Location = New System.Drawing.Point(173, 118)
        Me.BlackAndWhiteCheck.Name = ResourceLoader.StringResources.MNqA3mNKj59(181264)
        Me.BlackAndWhiteCheck.Size = New System.Drawing.Size(72, 16)
        Me.BlackAndWhiteCheck.TabIndex = 6
        Me.BlackAndWhiteCheck.Text = CStr(GetResourceText(181272))
        Me.BlackAndWhiteCheck.UseVisualStyleBackColor = True
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(427, 425)
        Me.Button2.Name = ResourceLoader.StringResources.MNqA3mNKj59(2786)
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button2.Size = New System.Drawing.Size(85, 29)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = ResourceLoader.StringResources.MNqA3mNKj59(2804)
        Me.Button2.UseVisualStyleBackColor = False
        Me.GroupBox5.Controls.Add(Me.chkClearYJ)
        Me.GroupBox5.Controls.Add(Me.chkClearYM)
        Me.GroupBox5.Controls.Add(Me.PictureBox1)
        Me.GroupBox5.Controls.Add(Me.LinkLabel1)
        Me.GroupBox5.Controls.Add(Me.YJright)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.YJmiddle)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.FooterLeftTextBox)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.YMright)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.YMmiddle)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.YMleft)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 332)
        Me.GroupBox5.Name = ResourceLoader.StringResources.MNqA3mNKj59(41074)
        Me.GroupBox5.Size = New System.Drawing.Size(606, 80)
        Me.GroupBox5.TabIndex = 16
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = CStr(GetResourceText(181284))
        Me.chkClearYJ.AutoSize = True
        Me.chkClearYJ.Location = New System.Drawing.Point(184, 0)
        Me.chkClearYJ.Name = ResourceLoader.StringResources.MNqA3mNKj59(181300)
        Me.chkClearYJ.Size = New System.Drawing.Size(96, 16)
        Me.chkClearYJ.TabIndex = 42
        Me.chkClearYJ.Text = ResourceLoader.StringResources.MNqA3mNKj59(181324)
        Me.chkClearYJ.UseVisualStyleBackColor = True
        Me.chkClearYM.AutoSize = True
        Me.chkClearYM.Location = New System.Drawing.Point(82, 0)
        Me.chkClearYM.Name = ResourceLoader.StringResources.MNqA3mNKj59(181340)
        Me.chkClearYM.Size = New System.Drawing.Size(96, 16)
        Me.chkClearYM.TabIndex = 41
        Me.chkClearYM.Text = ResourceLoader.StringResources.MNqA3mNKj59(181364)
        Me.chkClearYM.UseVisualStyleBackColor = True
        Me.PictureBox1.Image = CType(resources.GetObject(ResourceLoader.StringResources.MNqA3mNKj59(7382)), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(579, 50)
        Me.PictureBox1.Name = ResourceLoader.StringResources.MNqA3mNKj59(7420)
        Me.PictureBox1.Size = New System.Drawing.Size(20, 21)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 40
        Me.PictureBox1.TabStop = False
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(582, 29)
        Me.LinkLabel1.Name = ResourceLoader.StringResources.MNqA3mNKj59(2990)
        Me.LinkLabel1.Size = New System.Drawing.Size(17, 12)
        Me.LinkLabel1.TabIndex = 39
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = ResourceLoader.StringResources.MNqA3mNKj59(23792)
        Me.YJright.AcceptsReturn = True
        Me.YJright.BackColor = System.Drawing.SystemColors.Window
        Me.YJright.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YJright.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YJright.Location = New System.Drawing.Point(433, 50)
        Me.YJright.MaxLength = 0
        Me.YJright.Name = CStr(GetResourceText(181380))
        Me.YJright.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YJright.Size = New System.Drawing.Size(143, 21)
        Me.YJright.TabIndex = 38
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(407, 53)
        Me.Label7.Name = ResourceLoader.StringResources.MNqA3mNKj59(7160)
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(36, 18)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = CStr(GetResourceText(181398))
        Me.YJmiddle.AcceptsReturn = True
        Me.YJmiddle.BackColor = System.Drawing.SystemColors.Window
        Me.YJmiddle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YJmiddle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YJmiddle.Location = New System.Drawing.Point(214, 50)
        Me.YJmiddle.MaxLength = 0
        Me.YJmiddle.Name = CStr(GetResourceText(181406))
        Me.YJmiddle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YJmiddle.Size = New System.Drawing.Size(187, 21)
        Me.YJmiddle.TabIndex = 36
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(194, 54)
        Me.Label8.Name = ResourceLoader.StringResources.MNqA3mNKj59(6898)
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(36, 18)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = ResourceLoader.StringResources.MNqA3mNKj59(181426)
        Me.FooterLeftTextBox.AcceptsReturn = True
        Me.FooterLeftTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.FooterLeftTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FooterLeftTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FooterLeftTextBox.Location = New System.Drawing.Point(61, 50)
        Me.FooterLeftTextBox.MaxLength = 0
        Me.FooterLeftTextBox.Name = ResourceLoader.StringResources.MNqA3mNKj59(181434)
        Me.FooterLeftTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FooterLeftTextBox.Size = New System.Drawing.Size(130, 21)
        Me.FooterLeftTextBox.TabIndex = 34
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(41, 53)
        Me.Label9.Name = ResourceLoader.StringResources.MNqA3mNKj59(6802)
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(36, 18)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = ResourceLoader.StringResources.MNqA3mNKj59(181450)
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(6, 54)
        Me.Label10.Name = CStr(GetResourceText(30396))
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(36, 18)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = CStr(GetResourceText(181458))
        Me.YMright.AcceptsReturn = True
        Me.YMright.BackColor = System.Drawing.SystemColors.Window
        Me.YMright.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YMright.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YMright.Location = New System.Drawing.Point(433, 23)
        Me.YMright.MaxLength = 0
        Me.YMright.Name = ResourceLoader.StringResources.MNqA3mNKj59(181468)
        Me.YMright.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YMright.Size = New System.Drawing.Size(143, 21)
        Me.YMright.TabIndex = 31
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(407, 26)
        Me.Label6.Name = ResourceLoader.StringResources.MNqA3mNKj59(2570)
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(36, 18)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = ResourceLoader.StringResources.MNqA3mNKj59(181398)
        Me.YMmiddle.AcceptsReturn = True
        Me.YMmiddle.BackColor = System.Drawing.SystemColors.Window
        Me.YMmiddle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YMmiddle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YMmiddle.Location = New System.Drawing.Point(214, 23)
        Me.YMmiddle.MaxLength = 0
        Me.YMmiddle.Name = ResourceLoader.StringResources.MNqA3mNKj59(181486)
        Me.YMmiddle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YMmiddle.Size = New System.Drawing.Size(187, 21)
        Me.YMmiddle.TabIndex = 29
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(194, 27)
        Me.Label5.Name = ResourceLoader.StringResources.MNqA3mNKj59(3026)
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(36, 18)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = ResourceLoader.StringResources.MNqA3mNKj59(181426)
        Me.YMleft.AcceptsReturn = True
        Me.YMleft.BackColor = System.Drawing.SystemColors.Window
        Me.YMleft.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YMleft.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YMleft.Location = New System.Drawing.Point(61, 23)
        Me.YMleft.MaxLength = 0
        Me.YMleft.Name = ResourceLoader.StringResources.MNqA3mNKj59(181506)
        Me.YMleft.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YMleft.Size = New System.Drawing.Size(130, 21)
        Me.YMleft.TabIndex = 27
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(41, 26)
        Me.Label4.Name = ResourceLoader.StringResources.MNqA3mNKj59(2698)
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(36, 18)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = ResourceLoader.StringResources.MNqA3mNKj59(181450)
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 27)
        Me.Label2.Name = ResourceLoader.StringResources.MNqA3mNKj59(2496)
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(36, 18)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = CStr(GetResourceText(181522))
        Me.MyContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripSeparator1, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripSeparator2, Me.带换行符的示例ToolStripMenuItem, Me.页眉页脚中使用图片示例ToolStripMenuItem})
        Me.MyContextMenu.Name = CStr(GetResourceText(181532))
        Me.MyContextMenu.Size = New System.Drawing.Size(347, 214)
        Me.ToolStripMenuItem1.Name = ResourceLoader.StringResources.MNqA3mNKj59(181562)
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(346, 22)
        Me.ToolStripMenuItem1.Text = ResourceLoader.StringResources.MNqA3mNKj59(181602)
        Me.ToolStripMenuItem2.Name = ResourceLoader.StringResources.MNqA3mNKj59(181618)
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(346, 22)
        Me.ToolStripMenuItem2.Text = ResourceLoader.StringResources.MNqA3mNKj59(181658)
        Me.ToolStripMenuItem3.Name = ResourceLoader.StringResources.MNqA3mNKj59(181682)
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(346, 22)
        Me.ToolStripMenuItem3.Text = CStr(GetResourceText(181722))
        Me.ToolStripSeparator1.Name = ResourceLoader.StringResources.MNqA3mNKj59(106074)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(343, 6)
        Me.ToolStripMenuItem4.Name = ResourceLoader.StringResources.MNqA3mNKj59(181768)
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(346, 22)
        Me.ToolStripMenuItem4.Text = CStr(GetResourceText(181808))
        Me.ToolStripMenuItem5.Name = CStr(GetResourceText(181824))
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(346, 22)
        Me.ToolStripMenuItem5.Text = ResourceLoader.StringResources.MNqA3mNKj59(181864)
        Me.ToolStripMenuItem6.Name = CStr(GetResourceText(181888))
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(346, 22)
        Me.ToolStripMenuItem6.Text = CStr(GetResourceText(181928))
        Me.ToolStripMenuItem7.Name = CStr(GetResourceText(181972))
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(346, 22)
        Me.ToolStripMenuItem7.Text = CStr(GetResourceText(182012))
        Me.ToolStripSeparator2.Name = CStr(GetResourceText(182084))
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(343, 6)
        Me.带换行符的示例ToolStripMenuItem.Name = ResourceLoader.StringResources.MNqA3mNKj59(182126)
        Me.带换行符的示例ToolStripMenuItem.Size = New System.Drawing.Size(346, 22)
        Me.带换行符的示例ToolStripMenuItem.Text = CStr(GetResourceText(182178))
        Me.页眉页脚中使用图片示例ToolStripMenuItem.Name = ResourceLoader.StringResources.MNqA3mNKj59(182202)
        Me.页眉页脚中使用图片示例ToolStripMenuItem.Size = New System.Drawing.Size(346, 22)
        Me.页眉页脚中使用图片示例ToolStripMenuItem.Text = CStr(GetResourceText(182262))
        Me.GroupBox6.Controls.Add(Me.LinkLabel2)
        Me.GroupBox6.Controls.Add(Me.CzmlCheckBox)
        Me.GroupBox6.Controls.Add(Me.ExtraCheckBox)
        Me.GroupBox6.Location = New System.Drawing.Point(7, 417)
        Me.GroupBox6.Name = ResourceLoader.StringResources.MNqA3mNKj59(46692)
        Me.GroupBox6.Size = New System.Drawing.Size(296, 39)
        Me.GroupBox6.TabIndex = 17
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = ResourceLoader.StringResources.MNqA3mNKj59(28078)
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(256, 19)
        Me.LinkLabel2.Name = CStr(GetResourceText(2954))
        Me.LinkLabel2.Size = New System.Drawing.Size(29, 12)
        Me.LinkLabel2.TabIndex = 2
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = CStr(GetResourceText(3080))
        Me.CzmlCheckBox.AutoSize = True
        Me.CzmlCheckBox.Enabled = False
        Me.CzmlCheckBox.Location = New System.Drawing.Point(165, 16)
        Me.CzmlCheckBox.Name = ResourceLoader.StringResources.MNqA3mNKj59(22692)
        Me.CzmlCheckBox.Size = New System.Drawing.Size(84, 16)
        Me.CzmlCheckBox.TabIndex = 1
        Me.CzmlCheckBox.Text = CStr(GetResourceText(18568))
        Me.CzmlCheckBox.UseVisualStyleBackColor = True
        Me.ExtraCheckBox.AutoSize = True
        Me.ExtraCheckBox.Location = New System.Drawing.Point(14, 16)
        Me.ExtraCheckBox.Name = CStr(GetResourceText(182288))
        Me.ExtraCheckBox.Size = New System.Drawing.Size(144, 16)
        Me.ExtraCheckBox.TabIndex = 0
        Me.ExtraCheckBox.Text = CStr(GetResourceText(156836))
        Me.ExtraCheckBox.UseVisualStyleBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Command2
        Me.ClientSize = New System.Drawing.Size(614, 470)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Command2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font(ResourceLoader.StringResources.MNqA3mNKj59(2690), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ResourceLoader.StringResources.MNqA3mNKj59(182300)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceLoader.StringResources.MNqA3mNKj59(182320)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.SpacingSpinner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MyContextMenu.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
