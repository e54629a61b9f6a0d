Partial Class ExcelToolboxForm5
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.CG_EXIT = New System.Windows.Forms.Button()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MainColumnsUpDown = New System.Windows.Forms.NumericUpDown()
        Me.CG_HELP = New System.Windows.Forms.Button()
        Me.KeepHighlightCheckBox = New System.Windows.Forms.CheckBox()
        Me.HeaderRowsUpDown = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SelectButton = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SecondRadioButton = New System.Windows.Forms.RadioButton()
        Me.FirstRadioButton = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.HighlightCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.CountInput = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.AltHighlightCheckBox = New System.Windows.Forms.CheckBox()
        Me.AltKeepCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.AltColumnsUpDown = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.AltRowsUpDown = New System.Windows.Forms.NumericUpDown()
        Me.AltSelectButton = New System.Windows.Forms.Button()
        Me.Z_EXIT = New System.Windows.Forms.Button()
        Me.AltOkButton = New System.Windows.Forms.Button()
        Me.Z_HELP = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.SecondModeOption = New System.Windows.Forms.RadioButton()
        Me.FirstModeOption = New System.Windows.Forms.RadioButton()
        CType(Me.MainColumnsUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeaderRowsUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.CountInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.AltColumnsUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AltRowsUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'CG_EXIT
        '
        Me.CG_EXIT.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CG_EXIT.Location = New System.Drawing.Point(288, 284)
        Me.CG_EXIT.Name = "CG_EXIT"
        Me.CG_EXIT.Size = New System.Drawing.Size(78, 30)
        Me.CG_EXIT.TabIndex = 4
        Me.CG_EXIT.Text = "关闭"
        Me.CG_EXIT.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(15, 284)
        Me.OkButton.Name = "CG_QD"
        Me.OkButton.Size = New System.Drawing.Size(95, 30)
        Me.OkButton.TabIndex = 4
        Me.OkButton.Text = "--- 确定 ---"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(167, 12)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "选择““辅助列””"
        '
        'MainColumnsUpDown
        '
        Me.MainColumnsUpDown.Location = New System.Drawing.Point(187, 17)
        Me.MainColumnsUpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.MainColumnsUpDown.Name = "CG_MCLS"
        Me.MainColumnsUpDown.Size = New System.Drawing.Size(41, 21)
        Me.MainColumnsUpDown.TabIndex = 7
        Me.MainColumnsUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MainColumnsUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CG_HELP
        '
        Me.CG_HELP.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CG_HELP.Location = New System.Drawing.Point(114, 284)
        Me.CG_HELP.Name = "CG_HELP"
        Me.CG_HELP.Size = New System.Drawing.Size(77, 30)
        Me.CG_HELP.TabIndex = 8
        Me.CG_HELP.Text = "帮助"
        Me.CG_HELP.UseVisualStyleBackColor = True
        '
        'KeepHighlightCheckBox
        '
        Me.KeepHighlightCheckBox.AutoSize = True
        Me.KeepHighlightCheckBox.Checked = True
        Me.KeepHighlightCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KeepHighlightCheckBox.Location = New System.Drawing.Point(22, 26)
        Me.KeepHighlightCheckBox.Name = "CG_HLKZ"
        Me.KeepHighlightCheckBox.Size = New System.Drawing.Size(108, 16)
        Me.KeepHighlightCheckBox.TabIndex = 9
        Me.KeepHighlightCheckBox.Text = "括号内容单独列"
        Me.KeepHighlightCheckBox.UseVisualStyleBackColor = True
        '
        'HeaderRowsUpDown
        '
        Me.HeaderRowsUpDown.Location = New System.Drawing.Point(224, 43)
        Me.HeaderRowsUpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.HeaderRowsUpDown.Name = "CG_BTHS"
        Me.HeaderRowsUpDown.Size = New System.Drawing.Size(41, 21)
        Me.HeaderRowsUpDown.TabIndex = 11
        Me.HeaderRowsUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HeaderRowsUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(203, 12)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "从程序生成的辅助列中筛选运单，"
        '
        'SelectButton
        '
        Me.SelectButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.SelectButton.Location = New System.Drawing.Point(198, 284)
        Me.SelectButton.Name = "CG_SL"
        Me.SelectButton.Size = New System.Drawing.Size(77, 30)
        Me.SelectButton.TabIndex = 12
        Me.SelectButton.Text = "设定辅助列"
        Me.SelectButton.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.SecondRadioButton)
        Me.GroupBox1.Controls.Add(Me.FirstRadioButton)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 122)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(357, 62)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'SecondRadioButton
        '
        Me.SecondRadioButton.AutoSize = True
        Me.SecondRadioButton.Location = New System.Drawing.Point(189, 28)
        Me.SecondRadioButton.Name = "CG_R2"
        Me.SecondRadioButton.Size = New System.Drawing.Size(83, 16)
        Me.SecondRadioButton.TabIndex = 1
        Me.SecondRadioButton.Text = "按关键词"
        Me.SecondRadioButton.UseVisualStyleBackColor = True
        '
        'FirstRadioButton
        '
        Me.FirstRadioButton.AutoSize = True
        Me.FirstRadioButton.Checked = True
        Me.FirstRadioButton.Location = New System.Drawing.Point(24, 29)
        Me.FirstRadioButton.Name = "CG_R1"
        Me.FirstRadioButton.Size = New System.Drawing.Size(83, 16)
        Me.FirstRadioButton.TabIndex = 0
        Me.FirstRadioButton.TabStop = True
        Me.FirstRadioButton.Text = "按辅助列"
        Me.FirstRadioButton.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(232, 21)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "选择““辅助列””"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(271, 48)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "②"
        '
        'HighlightCheckBox
        '
        Me.HighlightCheckBox.AutoSize = True
        Me.HighlightCheckBox.Checked = True
        Me.HighlightCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HighlightCheckBox.Location = New System.Drawing.Point(168, 26)
        Me.HighlightCheckBox.Name = "CG_HLLZ"
        Me.HighlightCheckBox.Size = New System.Drawing.Size(126, 16)
        Me.HighlightCheckBox.TabIndex = 16
        Me.HighlightCheckBox.Text = "删除敏感列中括号"
        Me.HighlightCheckBox.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.Location = New System.Drawing.Point(21, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(239, 12)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "从程序生成的辅助列中筛选运单，"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ItemSize = New System.Drawing.Size(48, 25)
        Me.TabControl1.Location = New System.Drawing.Point(1, 4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(379, 369)
        Me.TabControl1.TabIndex = 18
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.SelectButton)
        Me.TabPage1.Controls.Add(Me.CG_EXIT)
        Me.TabPage1.Controls.Add(Me.OkButton)
        Me.TabPage1.Controls.Add(Me.CG_HELP)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(371, 336)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "处理码头短驳信息"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.HighlightCheckBox)
        Me.GroupBox3.Controls.Add(Me.KeepHighlightCheckBox)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 196)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(357, 57)
        Me.GroupBox3.TabIndex = 17
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "GroupBox3"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.MainColumnsUpDown)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.HeaderRowsUpDown)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(357, 100)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GroupBox5"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.AltSelectButton)
        Me.TabPage2.Controls.Add(Me.Z_EXIT)
        Me.TabPage2.Controls.Add(Me.AltOkButton)
        Me.TabPage2.Controls.Add(Me.Z_HELP)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(371, 336)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "处理城市配送信息"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CountInput)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Location = New System.Drawing.Point(9, 105)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(357, 81)
        Me.GroupBox6.TabIndex = 25
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "GroupBox6"
        '
        'CountInput
        '
        Me.CountInput.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CountInput.Location = New System.Drawing.Point(91, 56)
        Me.CountInput.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.CountInput.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.CountInput.Name = "Z_LS"
        Me.CountInput.Size = New System.Drawing.Size(48, 21)
        Me.CountInput.TabIndex = 21
        Me.CountInput.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CountInput.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.Location = New System.Drawing.Point(9, 59)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 12)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "目的地名称："
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 37)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(341, 12)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "插入新列，填入运输单位代码，点击一个单元格，然后点确定"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(200, 12)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "③，"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.AltHighlightCheckBox)
        Me.GroupBox4.Controls.Add(Me.AltKeepCheckBox)
        Me.GroupBox4.Location = New System.Drawing.Point(9, 247)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(357, 47)
        Me.GroupBox4.TabIndex = 24
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "GroupBox3"
        '
        'AltHighlightCheckBox
        '
        Me.AltHighlightCheckBox.AutoSize = True
        Me.AltHighlightCheckBox.Checked = True
        Me.AltHighlightCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AltHighlightCheckBox.Location = New System.Drawing.Point(168, 21)
        Me.AltHighlightCheckBox.Name = "Z_HLLZ"
        Me.AltHighlightCheckBox.Size = New System.Drawing.Size(126, 16)
        Me.AltHighlightCheckBox.TabIndex = 16
        Me.AltHighlightCheckBox.Text = "删除敏感列中括号"
        Me.AltHighlightCheckBox.UseVisualStyleBackColor = True
        '
        'AltKeepCheckBox
        '
        Me.AltKeepCheckBox.AutoSize = True
        Me.AltKeepCheckBox.Checked = True
        Me.AltKeepCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AltKeepCheckBox.Location = New System.Drawing.Point(22, 21)
        Me.AltKeepCheckBox.Name = "Z_HLKZ"
        Me.AltKeepCheckBox.Size = New System.Drawing.Size(108, 16)
        Me.AltKeepCheckBox.TabIndex = 9
        Me.AltKeepCheckBox.Text = "括号内容单独列"
        Me.AltKeepCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.AltColumnsUpDown)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.AltRowsUpDown)
        Me.GroupBox5.Location = New System.Drawing.Point(9, 7)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(357, 92)
        Me.GroupBox5.TabIndex = 18
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "GroupBox5"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(21, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(239, 12)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "从程序生成的辅助列中筛选运单，"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(18, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(167, 12)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "选择““辅助列””"
        '
        'AltColumnsUpDown
        '
        Me.AltColumnsUpDown.Location = New System.Drawing.Point(187, 17)
        Me.AltColumnsUpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.AltColumnsUpDown.Name = "Z_MCLS"
        Me.AltColumnsUpDown.Size = New System.Drawing.Size(41, 21)
        Me.AltColumnsUpDown.TabIndex = 7
        Me.AltColumnsUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AltColumnsUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(271, 48)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 12)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "②"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(19, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(203, 12)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "从程序生成的辅助列中筛选运单，"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(232, 21)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(17, 12)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "选择““辅助列””"
        '
        'AltRowsUpDown
        '
        Me.AltRowsUpDown.Location = New System.Drawing.Point(224, 43)
        Me.AltRowsUpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.AltRowsUpDown.Name = "Z_BTHS"
        Me.AltRowsUpDown.Size = New System.Drawing.Size(41, 21)
        Me.AltRowsUpDown.TabIndex = 11
        Me.AltRowsUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AltRowsUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'AltSelectButton
        '
        Me.AltSelectButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AltSelectButton.Location = New System.Drawing.Point(198, 298)
        Me.AltSelectButton.Name = "Z_SL"
        Me.AltSelectButton.Size = New System.Drawing.Size(77, 30)
        Me.AltSelectButton.TabIndex = 22
        Me.AltSelectButton.Text = "设定辅助列"
        Me.AltSelectButton.UseVisualStyleBackColor = True
        '
        'Z_EXIT
        '
        Me.Z_EXIT.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Z_EXIT.Location = New System.Drawing.Point(288, 298)
        Me.Z_EXIT.Name = "Z_EXIT"
        Me.Z_EXIT.Size = New System.Drawing.Size(78, 30)
        Me.Z_EXIT.TabIndex = 19
        Me.Z_EXIT.Text = "关闭"
        Me.Z_EXIT.UseVisualStyleBackColor = True
        '
        'AltOkButton
        '
        Me.AltOkButton.Location = New System.Drawing.Point(15, 298)
        Me.AltOkButton.Name = "Z_QD"
        Me.AltOkButton.Size = New System.Drawing.Size(95, 30)
        Me.AltOkButton.TabIndex = 20
        Me.AltOkButton.Text = "--- 确定 ---"
        Me.AltOkButton.UseVisualStyleBackColor = True
        '
        'Z_HELP
        '
        Me.Z_HELP.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Z_HELP.Location = New System.Drawing.Point(114, 298)
        Me.Z_HELP.Name = "Z_HELP"
        Me.Z_HELP.Size = New System.Drawing.Size(77, 30)
        Me.Z_HELP.TabIndex = 21
        Me.Z_HELP.Text = "帮助"
        Me.Z_HELP.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.SecondModeOption)
        Me.GroupBox7.Controls.Add(Me.FirstModeOption)
        Me.GroupBox7.Location = New System.Drawing.Point(9, 194)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(357, 46)
        Me.GroupBox7.TabIndex = 19
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "GroupBox1"
        '
        'SecondModeOption
        '
        Me.SecondModeOption.AutoSize = True
        Me.SecondModeOption.Location = New System.Drawing.Point(189, 21)
        Me.SecondModeOption.Name = "Z_R2"
        Me.SecondModeOption.Size = New System.Drawing.Size(83, 16)
        Me.SecondModeOption.TabIndex = 1
        Me.SecondModeOption.Text = "按关键词"
        Me.SecondModeOption.UseVisualStyleBackColor = True
        '
        'FirstModeOption
        '
        Me.FirstModeOption.AutoSize = True
        Me.FirstModeOption.Checked = True
        Me.FirstModeOption.Location = New System.Drawing.Point(24, 22)
        Me.FirstModeOption.Name = "Z_R1"
        Me.FirstModeOption.Size = New System.Drawing.Size(83, 16)
        Me.FirstModeOption.TabIndex = 0
        Me.FirstModeOption.TabStop = True
        Me.FirstModeOption.Text = "按辅助列"
        Me.FirstModeOption.UseVisualStyleBackColor = True
        '
        'ExcelToolboxForm5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CG_EXIT
        Me.ClientSize = New System.Drawing.Size(379, 373)
        Me.Controls.Add(Me.TabControl1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EWBZYWB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EWBZYWB"
        CType(Me.MainColumnsUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HeaderRowsUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.CountInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.AltColumnsUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AltRowsUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)
    End Sub
End Class
