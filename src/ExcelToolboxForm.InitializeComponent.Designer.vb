Partial Class ExcelToolboxForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Check4 = New System.Windows.Forms.CheckBox()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.ExtraCheckBox = New System.Windows.Forms.CheckBox()
        Me.Check2 = New System.Windows.Forms.CheckBox()
        Me.Check3 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CG_LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.CG_Combo1 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Option4 = New System.Windows.Forms.RadioButton()
        Me.Option3 = New System.Windows.Forms.RadioButton()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.CG_Option1 = New System.Windows.Forms.RadioButton()
        Me.CG_Option2 = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CG_Frame1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.CgLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.CzmlCheckBox = New System.Windows.Forms.CheckBox()
        Me.CgCheckBox = New System.Windows.Forms.CheckBox()
        Me.QdButton = New System.Windows.Forms.Button()
        Me.SmButton = New System.Windows.Forms.Button()
        Me.CG_Frame2 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SecondNumeric = New System.Windows.Forms.NumericUpDown()
        Me.FirstNumeric = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CG_Exit = New System.Windows.Forms.Button()
        Me.CG_Help = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Check5 = New System.Windows.Forms.CheckBox()
        Me.CG_ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.KZ_frame3 = New System.Windows.Forms.GroupBox()
        Me.KZ_chkKH = New System.Windows.Forms.CheckBox()
        Me.KzChkCheckBox = New System.Windows.Forms.CheckBox()
        Me.KZ_ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.KZ_Exit = New System.Windows.Forms.Button()
        Me.SlButton = New System.Windows.Forms.Button()
        Me.QdButton2 = New System.Windows.Forms.Button()
        Me.KZ_Help = New System.Windows.Forms.Button()
        Me.KZ_frame2 = New System.Windows.Forms.GroupBox()
        Me.KZ_LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.NumberTwo = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.KZ_Combo1 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.NumberOne = New System.Windows.Forms.NumericUpDown()
        Me.KZ_frame1 = New System.Windows.Forms.GroupBox()
        Me.KZ_GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.KzLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.KzCheckBoxCzml = New System.Windows.Forms.CheckBox()
        Me.KzCheckBox = New System.Windows.Forms.CheckBox()
        Me.KZ_Option1 = New System.Windows.Forms.RadioButton()
        Me.KZ_Option2 = New System.Windows.Forms.RadioButton()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.CG_Frame1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.CG_Frame2.SuspendLayout()
        CType(Me.SecondNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FirstNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.KZ_frame3.SuspendLayout()
        Me.KZ_frame2.SuspendLayout()
        CType(Me.NumberTwo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberOne, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KZ_frame1.SuspendLayout()
        Me.KZ_GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Check4
        '
        Me.Check4.AutoSize = True
        Me.Check4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check4.Location = New System.Drawing.Point(11, 40)
        Me.Check4.Margin = New System.Windows.Forms.Padding(2)
        Me.Check4.Name = ""
        Me.Check4.Size = New System.Drawing.Size(228, 16)
        Me.Check4.TabIndex = 38
        Me.Check4.Text = ""
        Me.Check4.UseVisualStyleBackColor = True
        '
        'Check1
        '
        Me.Check1.AutoSize = True
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(10, 17)
        Me.Check1.Margin = New System.Windows.Forms.Padding(2)
        Me.Check1.Name = ""
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check1.Size = New System.Drawing.Size(240, 16)
        Me.Check1.TabIndex = 37
        Me.Check1.Text = ""
        Me.Check1.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.LinkLabel2)
        Me.Frame4.Controls.Add(Me.ExtraCheckBox)
        Me.Frame4.Controls.Add(Me.Check2)
        Me.Frame4.Controls.Add(Me.Check3)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(128, 163)
        Me.Frame4.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame4.Name = ""
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(367, 62)
        Me.Frame4.TabIndex = 36
        Me.Frame4.TabStop = False
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(213, 12)
        Me.LinkLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel2.Name = ""
        Me.LinkLabel2.Size = New System.Drawing.Size(29, 12)
        Me.LinkLabel2.TabIndex = 21
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = ""
        '
        'ExtraCheckBox
        '
        Me.ExtraCheckBox.AutoSize = True
        Me.ExtraCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.ExtraCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExtraCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExtraCheckBox.Location = New System.Drawing.Point(97, 14)
        Me.ExtraCheckBox.Margin = New System.Windows.Forms.Padding(2)
        Me.ExtraCheckBox.Name = ""
        Me.ExtraCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExtraCheckBox.Size = New System.Drawing.Size(72, 16)
        Me.ExtraCheckBox.TabIndex = 20
        Me.ExtraCheckBox.Text = ""
        Me.ExtraCheckBox.UseVisualStyleBackColor = False
        '
        'Check2
        '
        Me.Check2.AutoSize = True
        Me.Check2.BackColor = System.Drawing.SystemColors.Control
        Me.Check2.Checked = True
        Me.Check2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check2.Location = New System.Drawing.Point(12, 37)
        Me.Check2.Margin = New System.Windows.Forms.Padding(2)
        Me.Check2.Name = ""
        Me.Check2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check2.Size = New System.Drawing.Size(72, 16)
        Me.Check2.TabIndex = 19
        Me.Check2.Text = ""
        Me.Check2.UseVisualStyleBackColor = False
        '
        'Check3
        '
        Me.Check3.AutoSize = True
        Me.Check3.BackColor = System.Drawing.SystemColors.Control
        Me.Check3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check3.Location = New System.Drawing.Point(12, 14)
        Me.Check3.Margin = New System.Windows.Forms.Padding(2)
        Me.Check3.Name = ""
        Me.Check3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check3.Size = New System.Drawing.Size(72, 16)
        Me.Check3.TabIndex = 18
        Me.Check3.Text = ""
        Me.Check3.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(10, 55)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = ""
        Me.Label3.Size = New System.Drawing.Size(293, 12)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = ""
        '
        'CG_LinkLabel1
        '
        Me.CG_LinkLabel1.AutoSize = True
        Me.CG_LinkLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CG_LinkLabel1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CG_LinkLabel1.Location = New System.Drawing.Point(336, 53)
        Me.CG_LinkLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.CG_LinkLabel1.Name = ""
        Me.CG_LinkLabel1.Size = New System.Drawing.Size(107, 12)
        Me.CG_LinkLabel1.TabIndex = 22
        Me.CG_LinkLabel1.TabStop = True
        Me.CG_LinkLabel1.Text = ""
        '
        'CG_Combo1
        '
        Me.CG_Combo1.BackColor = System.Drawing.SystemColors.Window
        Me.CG_Combo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CG_Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CG_Combo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CG_Combo1.Items.AddRange(New Object() {"", ""})
        Me.CG_Combo1.Location = New System.Drawing.Point(212, 23)
        Me.CG_Combo1.Margin = New System.Windows.Forms.Padding(2)
        Me.CG_Combo1.Name = ""
        Me.CG_Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CG_Combo1.Size = New System.Drawing.Size(51, 20)
        Me.CG_Combo1.TabIndex = 21
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 27)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = ""
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(77, 12)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = ""
        '
        'Option4
        '
        Me.Option4.AutoSize = True
        Me.Option4.BackColor = System.Drawing.SystemColors.Control
        Me.Option4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option4.Location = New System.Drawing.Point(9, 37)
        Me.Option4.Margin = New System.Windows.Forms.Padding(2)
        Me.Option4.Name = ""
        Me.Option4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option4.Size = New System.Drawing.Size(71, 16)
        Me.Option4.TabIndex = 18
        Me.Option4.TabStop = True
        Me.Option4.Text = ""
        Me.Option4.UseVisualStyleBackColor = False
        '
        'Option3
        '
        Me.Option3.AutoSize = True
        Me.Option3.BackColor = System.Drawing.SystemColors.Control
        Me.Option3.Checked = True
        Me.Option3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option3.Location = New System.Drawing.Point(9, 12)
        Me.Option3.Margin = New System.Windows.Forms.Padding(2)
        Me.Option3.Name = ""
        Me.Option3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option3.Size = New System.Drawing.Size(71, 16)
        Me.Option3.TabIndex = 17
        Me.Option3.TabStop = True
        Me.Option3.Text = ""
        Me.Option3.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.Option4)
        Me.Frame3.Controls.Add(Me.Option3)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(7, 163)
        Me.Frame3.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame3.Name = ""
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(118, 62)
        Me.Frame3.TabIndex = 35
        Me.Frame3.TabStop = False
        '
        'CG_Option1
        '
        Me.CG_Option1.AutoSize = True
        Me.CG_Option1.BackColor = System.Drawing.SystemColors.Control
        Me.CG_Option1.Checked = True
        Me.CG_Option1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CG_Option1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CG_Option1.Location = New System.Drawing.Point(12, 17)
        Me.CG_Option1.Margin = New System.Windows.Forms.Padding(2)
        Me.CG_Option1.Name = ""
        Me.CG_Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CG_Option1.Size = New System.Drawing.Size(119, 16)
        Me.CG_Option1.TabIndex = 14
        Me.CG_Option1.TabStop = True
        Me.CG_Option1.Text = ""
        Me.CG_Option1.UseVisualStyleBackColor = False
        '
        'CG_Option2
        '
        Me.CG_Option2.AutoSize = True
        Me.CG_Option2.BackColor = System.Drawing.SystemColors.Control
        Me.CG_Option2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CG_Option2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CG_Option2.Location = New System.Drawing.Point(12, 45)
        Me.CG_Option2.Margin = New System.Windows.Forms.Padding(2)
        Me.CG_Option2.Name = ""
        Me.CG_Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CG_Option2.Size = New System.Drawing.Size(107, 16)
        Me.CG_Option2.TabIndex = 13
        Me.CG_Option2.TabStop = True
        Me.CG_Option2.Text = ""
        Me.CG_Option2.UseVisualStyleBackColor = False
        '
        'CG_Frame1
        '
        Me.CG_Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.CG_Frame1.Controls.Add(Me.GroupBox6)
        Me.CG_Frame1.Controls.Add(Me.CG_Option1)
        Me.CG_Frame1.Controls.Add(Me.CG_Option2)
        Me.CG_Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CG_Frame1.Location = New System.Drawing.Point(5, 5)
        Me.CG_Frame1.Margin = New System.Windows.Forms.Padding(2)
        Me.CG_Frame1.Name = ""
        Me.CG_Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.CG_Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CG_Frame1.Size = New System.Drawing.Size(490, 72)
        Me.CG_Frame1.TabIndex = 32
        Me.CG_Frame1.TabStop = False
        Me.CG_Frame1.Text = ""
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CgLinkLabel)
        Me.GroupBox6.Controls.Add(Me.CzmlCheckBox)
        Me.GroupBox6.Controls.Add(Me.CgCheckBox)
        Me.GroupBox6.Location = New System.Drawing.Point(136, 28)
        Me.GroupBox6.Name = ""
        Me.GroupBox6.Size = New System.Drawing.Size(341, 40)
        Me.GroupBox6.TabIndex = 18
        Me.GroupBox6.TabStop = False
        '
        'CgLinkLabel
        '
        Me.CgLinkLabel.AutoSize = True
        Me.CgLinkLabel.Enabled = False
        Me.CgLinkLabel.Location = New System.Drawing.Point(306, 19)
        Me.CgLinkLabel.Name = ""
        Me.CgLinkLabel.Size = New System.Drawing.Size(29, 12)
        Me.CgLinkLabel.TabIndex = 3
        Me.CgLinkLabel.TabStop = True
        Me.CgLinkLabel.Text = ""
        '
        'CzmlCheckBox
        '
        Me.CzmlCheckBox.AutoSize = True
        Me.CzmlCheckBox.Enabled = False
        Me.CzmlCheckBox.Location = New System.Drawing.Point(202, 17)
        Me.CzmlCheckBox.Name = ""
        Me.CzmlCheckBox.Size = New System.Drawing.Size(84, 16)
        Me.CzmlCheckBox.TabIndex = 1
        Me.CzmlCheckBox.Text = ""
        Me.CzmlCheckBox.UseVisualStyleBackColor = True
        '
        'CgCheckBox
        '
        Me.CgCheckBox.AutoSize = True
        Me.CgCheckBox.Location = New System.Drawing.Point(25, 17)
        Me.CgCheckBox.Name = ""
        Me.CgCheckBox.Size = New System.Drawing.Size(144, 16)
        Me.CgCheckBox.TabIndex = 0
        Me.CgCheckBox.Text = ""
        Me.CgCheckBox.UseVisualStyleBackColor = True
        '
        'QdButton
        '
        Me.QdButton.BackColor = System.Drawing.SystemColors.Control
        Me.QdButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.QdButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.QdButton.Location = New System.Drawing.Point(42, 347)
        Me.QdButton.Margin = New System.Windows.Forms.Padding(2)
        Me.QdButton.Name = ""
        Me.QdButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.QdButton.Size = New System.Drawing.Size(68, 29)
        Me.QdButton.TabIndex = 30
        Me.QdButton.Text = ""
        Me.QdButton.UseVisualStyleBackColor = False
        '
        'SmButton
        '
        Me.SmButton.BackColor = System.Drawing.SystemColors.Control
        Me.SmButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SmButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SmButton.Location = New System.Drawing.Point(166, 348)
        Me.SmButton.Margin = New System.Windows.Forms.Padding(2)
        Me.SmButton.Name = ""
        Me.SmButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SmButton.Size = New System.Drawing.Size(68, 29)
        Me.SmButton.TabIndex = 34
        Me.SmButton.Text = ""
        Me.SmButton.UseVisualStyleBackColor = False
        '
        'CG_Frame2
        '
        Me.CG_Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.CG_Frame2.Controls.Add(Me.Label10)
        Me.CG_Frame2.Controls.Add(Me.SecondNumeric)
        Me.CG_Frame2.Controls.Add(Me.FirstNumeric)
        Me.CG_Frame2.Controls.Add(Me.CG_Combo1)
        Me.CG_Frame2.Controls.Add(Me.Label5)
        Me.CG_Frame2.Controls.Add(Me.Label4)
        Me.CG_Frame2.Controls.Add(Me.Label3)
        Me.CG_Frame2.Controls.Add(Me.CG_LinkLabel1)
        Me.CG_Frame2.Controls.Add(Me.Label2)
        Me.CG_Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CG_Frame2.Location = New System.Drawing.Point(5, 85)
        Me.CG_Frame2.Margin = New System.Windows.Forms.Padding(2)
        Me.CG_Frame2.Name = ""
        Me.CG_Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.CG_Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CG_Frame2.Size = New System.Drawing.Size(490, 77)
        Me.CG_Frame2.TabIndex = 33
        Me.CG_Frame2.TabStop = False
        Me.CG_Frame2.Text = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(142, 26)
        Me.Label10.Name = ""
        Me.Label10.Size = New System.Drawing.Size(65, 12)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = ""
        '
        'SecondNumeric
        '
        Me.SecondNumeric.Location = New System.Drawing.Point(288, 22)
        Me.SecondNumeric.Margin = New System.Windows.Forms.Padding(2)
        Me.SecondNumeric.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.SecondNumeric.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SecondNumeric.Name = ""
        Me.SecondNumeric.Size = New System.Drawing.Size(47, 21)
        Me.SecondNumeric.TabIndex = 27
        Me.SecondNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.SecondNumeric.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'FirstNumeric
        '
        Me.FirstNumeric.Location = New System.Drawing.Point(90, 22)
        Me.FirstNumeric.Margin = New System.Windows.Forms.Padding(2)
        Me.FirstNumeric.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.FirstNumeric.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.FirstNumeric.Name = ""
        Me.FirstNumeric.Size = New System.Drawing.Size(47, 21)
        Me.FirstNumeric.TabIndex = 26
        Me.FirstNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FirstNumeric.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(342, 26)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = ""
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = ""
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(267, 26)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = ""
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = ""
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CG_Exit
        '
        Me.CG_Exit.BackColor = System.Drawing.SystemColors.Control
        Me.CG_Exit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CG_Exit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CG_Exit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CG_Exit.Location = New System.Drawing.Point(391, 348)
        Me.CG_Exit.Margin = New System.Windows.Forms.Padding(2)
        Me.CG_Exit.Name = ""
        Me.CG_Exit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CG_Exit.Size = New System.Drawing.Size(68, 29)
        Me.CG_Exit.TabIndex = 31
        Me.CG_Exit.Text = ""
        Me.CG_Exit.UseVisualStyleBackColor = False
        '
        'CG_Help
        '
        Me.CG_Help.BackColor = System.Drawing.SystemColors.Control
        Me.CG_Help.Cursor = System.Windows.Forms.Cursors.Default
        Me.CG_Help.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CG_Help.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CG_Help.Location = New System.Drawing.Point(262, 348)
        Me.CG_Help.Margin = New System.Windows.Forms.Padding(2)
        Me.CG_Help.Name = ""
        Me.CG_Help.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CG_Help.Size = New System.Drawing.Size(68, 29)
        Me.CG_Help.TabIndex = 39
        Me.CG_Help.Text = ""
        Me.CG_Help.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox1.Location = New System.Drawing.Point(17, 315)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBox1.Name = ""
        Me.CheckBox1.Size = New System.Drawing.Size(336, 16)
        Me.CheckBox1.TabIndex = 40
        Me.CheckBox1.Text = ""
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Check5
        '
        Me.Check5.AutoSize = True
        Me.Check5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check5.Location = New System.Drawing.Point(11, 63)
        Me.Check5.Margin = New System.Windows.Forms.Padding(2)
        Me.Check5.Name = ""
        Me.Check5.Size = New System.Drawing.Size(270, 16)
        Me.Check5.TabIndex = 41
        Me.Check5.Text = ""
        Me.Check5.UseVisualStyleBackColor = True
        '
        'CG_ProgressBar1
        '
        Me.CG_ProgressBar1.Location = New System.Drawing.Point(5, 335)
        Me.CG_ProgressBar1.Name = ""
        Me.CG_ProgressBar1.Size = New System.Drawing.Size(486, 8)
        Me.CG_ProgressBar1.TabIndex = 42
        Me.CG_ProgressBar1.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Check5)
        Me.GroupBox1.Controls.Add(Me.Check4)
        Me.GroupBox1.Controls.Add(Me.Check1)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 223)
        Me.GroupBox1.Name = ""
        Me.GroupBox1.Size = New System.Drawing.Size(487, 86)
        Me.GroupBox1.TabIndex = 43
        Me.GroupBox1.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ItemSize = New System.Drawing.Size(60, 25)
        Me.TabControl1.Location = New System.Drawing.Point(4, 3)
        Me.TabControl1.Name = ""
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(508, 415)
        Me.TabControl1.TabIndex = 44
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.CG_Frame1)
        Me.TabPage1.Controls.Add(Me.CG_ProgressBar1)
        Me.TabPage1.Controls.Add(Me.CG_Exit)
        Me.TabPage1.Controls.Add(Me.Frame4)
        Me.TabPage1.Controls.Add(Me.CG_Frame2)
        Me.TabPage1.Controls.Add(Me.Frame3)
        Me.TabPage1.Controls.Add(Me.SmButton)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.QdButton)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.CG_Help)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = ""
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(500, 382)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = ""
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.KZ_frame3)
        Me.TabPage2.Controls.Add(Me.KZ_ProgressBar1)
        Me.TabPage2.Controls.Add(Me.KZ_Exit)
        Me.TabPage2.Controls.Add(Me.SlButton)
        Me.TabPage2.Controls.Add(Me.QdButton2)
        Me.TabPage2.Controls.Add(Me.KZ_Help)
        Me.TabPage2.Controls.Add(Me.KZ_frame2)
        Me.TabPage2.Controls.Add(Me.KZ_frame1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = ""
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(500, 382)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = ""
        '
        'KZ_frame3
        '
        Me.KZ_frame3.Controls.Add(Me.KZ_chkKH)
        Me.KZ_frame3.Controls.Add(Me.KzChkCheckBox)
        Me.KZ_frame3.Location = New System.Drawing.Point(6, 255)
        Me.KZ_frame3.Name = ""
        Me.KZ_frame3.Size = New System.Drawing.Size(487, 74)
        Me.KZ_frame3.TabIndex = 48
        Me.KZ_frame3.TabStop = False
        Me.KZ_frame3.Text = ""
        '
        'KZ_chkKH
        '
        Me.KZ_chkKH.AutoSize = True
        Me.KZ_chkKH.Checked = True
        Me.KZ_chkKH.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KZ_chkKH.Location = New System.Drawing.Point(25, 47)
        Me.KZ_chkKH.Name = ""
        Me.KZ_chkKH.Size = New System.Drawing.Size(204, 16)
        Me.KZ_chkKH.TabIndex = 2
        Me.KZ_chkKH.Text = ""
        Me.KZ_chkKH.UseVisualStyleBackColor = True
        '
        'KzChkCheckBox
        '
        Me.KzChkCheckBox.AutoSize = True
        Me.KzChkCheckBox.Location = New System.Drawing.Point(25, 22)
        Me.KzChkCheckBox.Name = ""
        Me.KzChkCheckBox.Size = New System.Drawing.Size(276, 16)
        Me.KzChkCheckBox.TabIndex = 1
        Me.KzChkCheckBox.Text = ""
        Me.KzChkCheckBox.UseVisualStyleBackColor = True
        '
        'KZ_ProgressBar1
        '
        Me.KZ_ProgressBar1.Location = New System.Drawing.Point(7, 335)
        Me.KZ_ProgressBar1.Name = ""
        Me.KZ_ProgressBar1.Size = New System.Drawing.Size(486, 8)
        Me.KZ_ProgressBar1.TabIndex = 47
        Me.KZ_ProgressBar1.Visible = False
        '
        'KZ_Exit
        '
        Me.KZ_Exit.BackColor = System.Drawing.SystemColors.Control
        Me.KZ_Exit.Cursor = System.Windows.Forms.Cursors.Default
        Me.KZ_Exit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.KZ_Exit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KZ_Exit.Location = New System.Drawing.Point(391, 348)
        Me.KZ_Exit.Margin = New System.Windows.Forms.Padding(2)
        Me.KZ_Exit.Name = ""
        Me.KZ_Exit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KZ_Exit.Size = New System.Drawing.Size(68, 29)
        Me.KZ_Exit.TabIndex = 44
        Me.KZ_Exit.Text = ""
        Me.KZ_Exit.UseVisualStyleBackColor = False
        '
        'SlButton
        '
        Me.SlButton.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.SlButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SlButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SlButton.Location = New System.Drawing.Point(166, 347)
        Me.SlButton.Margin = New System.Windows.Forms.Padding(2)
        Me.SlButton.Name = ""
        Me.SlButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SlButton.Size = New System.Drawing.Size(68, 29)
        Me.SlButton.TabIndex = 45
        Me.SlButton.Text = ""
        Me.SlButton.UseVisualStyleBackColor = False
        '
        'QdButton2
        '
        Me.QdButton2.BackColor = System.Drawing.SystemColors.Control
        Me.QdButton2.Cursor = System.Windows.Forms.Cursors.Default
        Me.QdButton2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.QdButton2.Location = New System.Drawing.Point(42, 347)
        Me.QdButton2.Margin = New System.Windows.Forms.Padding(2)
        Me.QdButton2.Name = ""
        Me.QdButton2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.QdButton2.Size = New System.Drawing.Size(68, 29)
        Me.QdButton2.TabIndex = 43
        Me.QdButton2.Text = ""
        Me.QdButton2.UseVisualStyleBackColor = False
        '
        'KZ_Help
        '
        Me.KZ_Help.BackColor = System.Drawing.SystemColors.Control
        Me.KZ_Help.Cursor = System.Windows.Forms.Cursors.Default
        Me.KZ_Help.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.KZ_Help.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KZ_Help.Location = New System.Drawing.Point(262, 348)
        Me.KZ_Help.Margin = New System.Windows.Forms.Padding(2)
        Me.KZ_Help.Name = ""
        Me.KZ_Help.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KZ_Help.Size = New System.Drawing.Size(68, 29)
        Me.KZ_Help.TabIndex = 46
        Me.KZ_Help.Text = ""
        Me.KZ_Help.UseVisualStyleBackColor = False
        '
        'KZ_frame2
        '
        Me.KZ_frame2.BackColor = System.Drawing.SystemColors.Control
        Me.KZ_frame2.Controls.Add(Me.KZ_LinkLabel1)
        Me.KZ_frame2.Controls.Add(Me.Label15)
        Me.KZ_frame2.Controls.Add(Me.NumberTwo)
        Me.KZ_frame2.Controls.Add(Me.Label14)
        Me.KZ_frame2.Controls.Add(Me.KZ_Combo1)
        Me.KZ_frame2.Controls.Add(Me.Label12)
        Me.KZ_frame2.Controls.Add(Me.Label1)
        Me.KZ_frame2.Controls.Add(Me.Label11)
        Me.KZ_frame2.Controls.Add(Me.Label7)
        Me.KZ_frame2.Controls.Add(Me.Label6)
        Me.KZ_frame2.Controls.Add(Me.Label13)
        Me.KZ_frame2.Controls.Add(Me.NumberOne)
        Me.KZ_frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KZ_frame2.Location = New System.Drawing.Point(5, 85)
        Me.KZ_frame2.Margin = New System.Windows.Forms.Padding(2)
        Me.KZ_frame2.Name = ""
        Me.KZ_frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.KZ_frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KZ_frame2.Size = New System.Drawing.Size(490, 165)
        Me.KZ_frame2.TabIndex = 34
        Me.KZ_frame2.TabStop = False
        Me.KZ_frame2.Text = ""
        '
        'KZ_LinkLabel1
        '
        Me.KZ_LinkLabel1.AutoSize = True
        Me.KZ_LinkLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.KZ_LinkLabel1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.KZ_LinkLabel1.Location = New System.Drawing.Point(362, 59)
        Me.KZ_LinkLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.KZ_LinkLabel1.Name = ""
        Me.KZ_LinkLabel1.Size = New System.Drawing.Size(107, 12)
        Me.KZ_LinkLabel1.TabIndex = 32
        Me.KZ_LinkLabel1.TabStop = True
        Me.KZ_LinkLabel1.Text = ""
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label15.Location = New System.Drawing.Point(14, 84)
        Me.Label15.Name = ""
        Me.Label15.Size = New System.Drawing.Size(468, 12)
        Me.Label15.TabIndex = 30
        Me.Label15.Text = ""
        '
        'NumberTwo
        '
        Me.NumberTwo.Location = New System.Drawing.Point(398, 24)
        Me.NumberTwo.Margin = New System.Windows.Forms.Padding(2)
        Me.NumberTwo.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.NumberTwo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumberTwo.Name = ""
        Me.NumberTwo.Size = New System.Drawing.Size(47, 21)
        Me.NumberTwo.TabIndex = 27
        Me.NumberTwo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumberTwo.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(221, 29)
        Me.Label14.Name = ""
        Me.Label14.Size = New System.Drawing.Size(89, 12)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = ""
        '
        'KZ_Combo1
        '
        Me.KZ_Combo1.BackColor = System.Drawing.SystemColors.Window
        Me.KZ_Combo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.KZ_Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.KZ_Combo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KZ_Combo1.Items.AddRange(New Object() {"", ""})
        Me.KZ_Combo1.Location = New System.Drawing.Point(322, 25)
        Me.KZ_Combo1.Margin = New System.Windows.Forms.Padding(2)
        Me.KZ_Combo1.Name = ""
        Me.KZ_Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KZ_Combo1.Size = New System.Drawing.Size(51, 20)
        Me.KZ_Combo1.TabIndex = 21
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(14, 141)
        Me.Label12.Name = ""
        Me.Label12.Size = New System.Drawing.Size(382, 12)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(452, 28)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = ""
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(14, 111)
        Me.Label11.Name = ""
        Me.Label11.Size = New System.Drawing.Size(329, 12)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(14, 59)
        Me.Label7.Name = ""
        Me.Label7.Size = New System.Drawing.Size(344, 12)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(377, 28)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = ""
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(17, 12)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = ""
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 29)
        Me.Label13.Name = ""
        Me.Label13.Size = New System.Drawing.Size(149, 12)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = ""
        '
        'NumberOne
        '
        Me.NumberOne.Location = New System.Drawing.Point(168, 25)
        Me.NumberOne.Margin = New System.Windows.Forms.Padding(2)
        Me.NumberOne.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.NumberOne.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumberOne.Name = ""
        Me.NumberOne.Size = New System.Drawing.Size(47, 21)
        Me.NumberOne.TabIndex = 26
        Me.NumberOne.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumberOne.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'KZ_frame1
        '
        Me.KZ_frame1.BackColor = System.Drawing.SystemColors.Control
        Me.KZ_frame1.Controls.Add(Me.KZ_GroupBox3)
        Me.KZ_frame1.Controls.Add(Me.KZ_Option1)
        Me.KZ_frame1.Controls.Add(Me.KZ_Option2)
        Me.KZ_frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KZ_frame1.Location = New System.Drawing.Point(5, 5)
        Me.KZ_frame1.Margin = New System.Windows.Forms.Padding(2)
        Me.KZ_frame1.Name = ""
        Me.KZ_frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.KZ_frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KZ_frame1.Size = New System.Drawing.Size(490, 72)
        Me.KZ_frame1.TabIndex = 33
        Me.KZ_frame1.TabStop = False
        Me.KZ_frame1.Text = ""
        '
        'KZ_GroupBox3
        '
        Me.KZ_GroupBox3.Controls.Add(Me.KzLinkLabel)
        Me.KZ_GroupBox3.Controls.Add(Me.KzCheckBoxCzml)
        Me.KZ_GroupBox3.Controls.Add(Me.KzCheckBox)
        Me.KZ_GroupBox3.Location = New System.Drawing.Point(136, 28)
        Me.KZ_GroupBox3.Name = ""
        Me.KZ_GroupBox3.Size = New System.Drawing.Size(341, 40)
        Me.KZ_GroupBox3.TabIndex = 18
        Me.KZ_GroupBox3.TabStop = False
        '
        'KzLinkLabel
        '
        Me.KzLinkLabel.AutoSize = True
        Me.KzLinkLabel.Location = New System.Drawing.Point(306, 19)
        Me.KzLinkLabel.Name = ""
        Me.KzLinkLabel.Size = New System.Drawing.Size(29, 12)
        Me.KzLinkLabel.TabIndex = 3
        Me.KzLinkLabel.TabStop = True
        Me.KzLinkLabel.Text = ""
        '
        'KzCheckBoxCzml
        '
        Me.KzCheckBoxCzml.AutoSize = True
        Me.KzCheckBoxCzml.Enabled = False
        Me.KzCheckBoxCzml.Location = New System.Drawing.Point(202, 17)
        Me.KzCheckBoxCzml.Name = ""
        Me.KzCheckBoxCzml.Size = New System.Drawing.Size(84, 16)
        Me.KzCheckBoxCzml.TabIndex = 1
        Me.KzCheckBoxCzml.Text = ""
        Me.KzCheckBoxCzml.UseVisualStyleBackColor = True
        '
        'KzCheckBox
        '
        Me.KzCheckBox.AutoSize = True
        Me.KzCheckBox.Location = New System.Drawing.Point(25, 17)
        Me.KzCheckBox.Name = ""
        Me.KzCheckBox.Size = New System.Drawing.Size(144, 16)
        Me.KzCheckBox.TabIndex = 0
        Me.KzCheckBox.Text = ""
        Me.KzCheckBox.UseVisualStyleBackColor = True
        '
        'KZ_Option1
        '
        Me.KZ_Option1.AutoSize = True
        Me.KZ_Option1.BackColor = System.Drawing.SystemColors.Control
        Me.KZ_Option1.Checked = True
        Me.KZ_Option1.Cursor = System.Windows.Forms.Cursors.Default
        Me.KZ_Option1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KZ_Option1.Location = New System.Drawing.Point(12, 17)
        Me.KZ_Option1.Margin = New System.Windows.Forms.Padding(2)
        Me.KZ_Option1.Name = ""
        Me.KZ_Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KZ_Option1.Size = New System.Drawing.Size(119, 16)
        Me.KZ_Option1.TabIndex = 14
        Me.KZ_Option1.TabStop = True
        Me.KZ_Option1.Text = ""
        Me.KZ_Option1.UseVisualStyleBackColor = False
        '
        'KZ_Option2
        '
        Me.KZ_Option2.AutoSize = True
        Me.KZ_Option2.BackColor = System.Drawing.SystemColors.Control
        Me.KZ_Option2.Cursor = System.Windows.Forms.Cursors.Default
        Me.KZ_Option2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KZ_Option2.Location = New System.Drawing.Point(12, 45)
        Me.KZ_Option2.Margin = New System.Windows.Forms.Padding(2)
        Me.KZ_Option2.Name = ""
        Me.KZ_Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KZ_Option2.Size = New System.Drawing.Size(107, 16)
        Me.KZ_Option2.TabIndex = 13
        Me.KZ_Option2.TabStop = True
        Me.KZ_Option2.Text = ""
        Me.KZ_Option2.UseVisualStyleBackColor = False
        '
        'ExcelToolboxForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(512, 425)
        Me.Controls.Add(Me.TabControl1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ""
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.CG_Frame1.ResumeLayout(False)
        Me.CG_Frame1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.CG_Frame2.ResumeLayout(False)
        Me.CG_Frame2.PerformLayout()
        CType(Me.SecondNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FirstNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.KZ_frame3.ResumeLayout(False)
        Me.KZ_frame3.PerformLayout()
        Me.KZ_frame2.ResumeLayout(False)
        Me.KZ_frame2.PerformLayout()
        CType(Me.NumberTwo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberOne, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KZ_frame1.ResumeLayout(False)
        Me.KZ_frame1.PerformLayout()
        Me.KZ_GroupBox3.ResumeLayout(False)
        Me.KZ_GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
    End Sub
End Class
