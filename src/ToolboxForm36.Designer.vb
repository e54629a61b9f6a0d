Partial Class ToolboxForm36
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
Me.Button1 = New System.Windows.Forms.Button
Me.Frame1 = New System.Windows.Forms.GroupBox
Me.ModeFiveTextBox = New System.Windows.Forms.TextBox
Me.ModeFourSecondSpin = New System.Windows.Forms.NumericUpDown
Me.Label14 = New System.Windows.Forms.Label
Me.R8S1 = New System.Windows.Forms.TextBox
Me.Label15 = New System.Windows.Forms.Label
Me.R8 = New System.Windows.Forms.RadioButton
Me.ModeSevenTextBox = New System.Windows.Forms.TextBox
Me.Label12 = New System.Windows.Forms.Label
Me.R7S1 = New System.Windows.Forms.TextBox
Me.Label13 = New System.Windows.Forms.Label
Me.R7 = New System.Windows.Forms.RadioButton
Me.Label10 = New System.Windows.Forms.Label
Me.ModeSixSpin = New System.Windows.Forms.NumericUpDown
Me.ModeSixTextBox = New System.Windows.Forms.TextBox
Me.Label11 = New System.Windows.Forms.Label
Me.ModeSixRadio = New System.Windows.Forms.RadioButton
Me.Label9 = New System.Windows.Forms.Label
Me.Label8 = New System.Windows.Forms.Label
Me.Label7 = New System.Windows.Forms.Label
Me.ModeFiveSpin = New System.Windows.Forms.NumericUpDown
Me.ModeFiveRadio = New System.Windows.Forms.RadioButton
Me.Label5 = New System.Windows.Forms.Label
Me.Label6 = New System.Windows.Forms.Label
Me.ModeFourFirstSpin = New System.Windows.Forms.NumericUpDown
Me.ModeFourRadio = New System.Windows.Forms.RadioButton
Me.Label2 = New System.Windows.Forms.Label
Me.ModeTwoSecondSpin = New System.Windows.Forms.NumericUpDown
Me.Label1 = New System.Windows.Forms.Label
Me.ModeTwoFirstSpin = New System.Windows.Forms.NumericUpDown
Me.ModeTwoRadio = New System.Windows.Forms.RadioButton
Me.ModeOneRadio = New System.Windows.Forms.RadioButton
Me.Command2 = New System.Windows.Forms.Button
Me.Command1 = New System.Windows.Forms.Button
Me.Frame2 = New System.Windows.Forms.GroupBox
Me.FwOption3 = New System.Windows.Forms.RadioButton
Me.FwOption2 = New System.Windows.Forms.RadioButton
Me.FwOption1 = New System.Windows.Forms.RadioButton
Me.GroupBox3 = New System.Windows.Forms.GroupBox
Me.RadioButton7 = New System.Windows.Forms.RadioButton
Me.RadioButton6 = New System.Windows.Forms.RadioButton
Me.HighlightCheckBox = New System.Windows.Forms.CheckBox
Me.LogCheckBox = New System.Windows.Forms.CheckBox
Me.chk_PLnotClosing = New System.Windows.Forms.CheckBox
Me.Frame1.SuspendLayout()
CType(Me.ModeFourSecondSpin, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.ModeSixSpin, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.ModeFiveSpin, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.ModeFourFirstSpin, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.ModeTwoSecondSpin, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.ModeTwoFirstSpin, System.ComponentModel.ISupportInitialize).BeginInit()
Me.Frame2.SuspendLayout()
Me.GroupBox3.SuspendLayout()
Me.SuspendLayout()
'
'Button1
'
Me.Button1.BackColor = System.Drawing.SystemColors.Control
Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Button1.Location = New System.Drawing.Point(215, 368)
Me.Button1.Margin = New System.Windows.Forms.Padding(2)
Me.Button1.Name = "Button1"
Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Button1.Size = New System.Drawing.Size(80, 30)
Me.Button1.TabIndex = 33
Me.Button1.Text = "确定"
Me.Button1.UseVisualStyleBackColor = False
'
'Frame1
'
Me.Frame1.BackColor = System.Drawing.SystemColors.Control
Me.Frame1.Controls.Add(Me.ModeFiveTextBox)
Me.Frame1.Controls.Add(Me.ModeFourSecondSpin)
Me.Frame1.Controls.Add(Me.Label14)
Me.Frame1.Controls.Add(Me.R8S1)
Me.Frame1.Controls.Add(Me.Label15)
Me.Frame1.Controls.Add(Me.R8)
Me.Frame1.Controls.Add(Me.ModeSevenTextBox)
Me.Frame1.Controls.Add(Me.Label12)
Me.Frame1.Controls.Add(Me.R7S1)
Me.Frame1.Controls.Add(Me.Label13)
Me.Frame1.Controls.Add(Me.R7)
Me.Frame1.Controls.Add(Me.Label10)
Me.Frame1.Controls.Add(Me.ModeSixSpin)
Me.Frame1.Controls.Add(Me.ModeSixTextBox)
Me.Frame1.Controls.Add(Me.Label11)
Me.Frame1.Controls.Add(Me.ModeSixRadio)
Me.Frame1.Controls.Add(Me.Label9)
Me.Frame1.Controls.Add(Me.Label8)
Me.Frame1.Controls.Add(Me.Label7)
Me.Frame1.Controls.Add(Me.ModeFiveSpin)
Me.Frame1.Controls.Add(Me.ModeFiveRadio)
Me.Frame1.Controls.Add(Me.Label5)
Me.Frame1.Controls.Add(Me.Label6)
Me.Frame1.Controls.Add(Me.ModeFourFirstSpin)
Me.Frame1.Controls.Add(Me.ModeFourRadio)
Me.Frame1.Controls.Add(Me.Label2)
Me.Frame1.Controls.Add(Me.ModeTwoSecondSpin)
Me.Frame1.Controls.Add(Me.Label1)
Me.Frame1.Controls.Add(Me.ModeTwoFirstSpin)
Me.Frame1.Controls.Add(Me.ModeTwoRadio)
Me.Frame1.Controls.Add(Me.ModeOneRadio)
Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame1.Location = New System.Drawing.Point(5, 47)
Me.Frame1.Margin = New System.Windows.Forms.Padding(2)
Me.Frame1.Name = "Frame1"
Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Frame1.Size = New System.Drawing.Size(424, 242)
Me.Frame1.TabIndex = 28
Me.Frame1.TabStop = False
Me.Frame1.Text = "格式"
'
'ModeFiveTextBox
'
Me.ModeFiveTextBox.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
Me.ModeFiveTextBox.Location = New System.Drawing.Point(215, 100)
Me.ModeFiveTextBox.Name = "R5S1"
Me.ModeFiveTextBox.Size = New System.Drawing.Size(50, 21)
Me.ModeFiveTextBox.TabIndex = 27
Me.ModeFiveTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'ModeFourSecondSpin
'
Me.ModeFourSecondSpin.Location = New System.Drawing.Point(228, 69)
Me.ModeFourSecondSpin.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
Me.ModeFourSecondSpin.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
Me.ModeFourSecondSpin.Name = "R4N2"
Me.ModeFourSecondSpin.Size = New System.Drawing.Size(50, 21)
Me.ModeFourSecondSpin.TabIndex = 14
Me.ModeFourSecondSpin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
Me.ModeFourSecondSpin.Value = New Decimal(New Integer() {1, 0, 0, 0})
'
'Label14
'
Me.Label14.AutoSize = True
Me.Label14.Location = New System.Drawing.Point(236, 189)
Me.Label14.Name = "Label14"
Me.Label14.Size = New System.Drawing.Size(0, 12)
Me.Label14.TabIndex = 41
'
'R8S1
'
Me.R8S1.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
Me.R8S1.Location = New System.Drawing.Point(53, 184)
Me.R8S1.Name = "R8S1"
Me.R8S1.Size = New System.Drawing.Size(50, 21)
Me.R8S1.TabIndex = 40
Me.R8S1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'Label15
'
Me.Label15.AutoSize = True
Me.Label15.Location = New System.Drawing.Point(110, 189)
Me.Label15.Name = "Label15"
Me.Label15.Size = New System.Drawing.Size(239, 12)
Me.Label15.TabIndex = 39
Me.Label15.Text = "行,第（分离）"
'
'R8
'
Me.R8.AutoSize = True
Me.R8.Location = New System.Drawing.Point(17, 187)
Me.R8.Name = ""
Me.R8.Size = New System.Drawing.Size(35, 16)
Me.R8.TabIndex = 38
Me.R8.Text = "单元"
Me.R8.UseVisualStyleBackColor = True
'
'ModeSevenTextBox
'
Me.ModeSevenTextBox.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
Me.ModeSevenTextBox.Location = New System.Drawing.Point(133, 157)
Me.ModeSevenTextBox.Name = "R7S2"
Me.ModeSevenTextBox.Size = New System.Drawing.Size(50, 21)
Me.ModeSevenTextBox.TabIndex = 37
Me.ModeSevenTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'Label12
'
Me.Label12.AutoSize = True
Me.Label12.Location = New System.Drawing.Point(186, 161)
Me.Label12.Name = ""
Me.Label12.Size = New System.Drawing.Size(113, 12)
Me.Label12.TabIndex = 36
Me.Label12.Text = ""
'
'R7S1
'
Me.R7S1.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
Me.R7S1.Location = New System.Drawing.Point(53, 157)
Me.R7S1.Name = "R7S1"
Me.R7S1.Size = New System.Drawing.Size(50, 21)
Me.R7S1.TabIndex = 34
Me.R7S1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'Label13
'
Me.Label13.AutoSize = True
Me.Label13.Location = New System.Drawing.Point(110, 160)
Me.Label13.Name = "Label13"
Me.Label13.Size = New System.Drawing.Size(17, 12)
Me.Label13.TabIndex = 33
Me.Label13.Text = ""
'
'R7
'
Me.R7.AutoSize = True
Me.R7.Location = New System.Drawing.Point(17, 157)
Me.R7.Name = "R7"
Me.R7.Size = New System.Drawing.Size(35, 16)
Me.R7.TabIndex = 32
Me.R7.Text = "单元"
Me.R7.UseVisualStyleBackColor = True
'
'Label10
'
Me.Label10.AutoSize = True
Me.Label10.Location = New System.Drawing.Point(328, 133)
Me.Label10.Name = ""
Me.Label10.Size = New System.Drawing.Size(65, 12)
Me.Label10.TabIndex = 31
Me.Label10.Text = ""
'
'ModeSixSpin
'
Me.ModeSixSpin.Location = New System.Drawing.Point(272, 130)
Me.ModeSixSpin.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
Me.ModeSixSpin.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
Me.ModeSixSpin.Name = "R6N1"
Me.ModeSixSpin.Size = New System.Drawing.Size(50, 21)
Me.ModeSixSpin.TabIndex = 30
Me.ModeSixSpin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
Me.ModeSixSpin.Value = New Decimal(New Integer() {1, 0, 0, 0})
'
'ModeSixTextBox
'
Me.ModeSixTextBox.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
Me.ModeSixTextBox.Location = New System.Drawing.Point(53, 130)
Me.ModeSixTextBox.Name = "R6S1"
Me.ModeSixTextBox.Size = New System.Drawing.Size(50, 21)
Me.ModeSixTextBox.TabIndex = 29
Me.ModeSixTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'Label11
'
Me.Label11.AutoSize = True
Me.Label11.Location = New System.Drawing.Point(109, 133)
Me.Label11.Name = ""
Me.Label11.Size = New System.Drawing.Size(161, 12)
Me.Label11.TabIndex = 26
Me.Label11.Text = ""
'
'ModeSixRadio
'
Me.ModeSixRadio.AutoSize = True
Me.ModeSixRadio.Location = New System.Drawing.Point(17, 131)
Me.ModeSixRadio.Name = "R6"
Me.ModeSixRadio.Size = New System.Drawing.Size(35, 16)
Me.ModeSixRadio.TabIndex = 24
Me.ModeSixRadio.Text = "单元"
Me.ModeSixRadio.UseVisualStyleBackColor = True
'
'Label9
'
Me.Label9.AutoSize = True
Me.Label9.Location = New System.Drawing.Point(273, 103)
Me.Label9.Name = ""
Me.Label9.Size = New System.Drawing.Size(101, 12)
Me.Label9.TabIndex = 23
Me.Label9.Text = ""
'
'Label8
'
Me.Label8.AutoSize = True
Me.Label8.Location = New System.Drawing.Point(24, 218)
Me.Label8.Name = "Label8"
Me.Label8.Size = New System.Drawing.Size(227, 12)
Me.Label8.TabIndex = 22
Me.Label8.Text = "对齐方式"
'
'Label7
'
Me.Label7.AutoSize = True
Me.Label7.Location = New System.Drawing.Point(119, 104)
Me.Label7.Name = "Label7"
Me.Label7.Size = New System.Drawing.Size(89, 12)
Me.Label7.TabIndex = 20
Me.Label7.Text = "行高度"
'
'ModeFiveSpin
'
Me.ModeFiveSpin.Location = New System.Drawing.Point(67, 102)
Me.ModeFiveSpin.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
Me.ModeFiveSpin.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
Me.ModeFiveSpin.Name = "R5N1"
Me.ModeFiveSpin.Size = New System.Drawing.Size(50, 21)
Me.ModeFiveSpin.TabIndex = 17
Me.ModeFiveSpin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
Me.ModeFiveSpin.Value = New Decimal(New Integer() {1, 0, 0, 0})
'
'ModeFiveRadio
'
Me.ModeFiveRadio.AutoSize = True
Me.ModeFiveRadio.Location = New System.Drawing.Point(17, 104)
Me.ModeFiveRadio.Name = "R5"
Me.ModeFiveRadio.Size = New System.Drawing.Size(47, 16)
Me.ModeFiveRadio.TabIndex = 16
Me.ModeFiveRadio.Text = "年月"
Me.ModeFiveRadio.UseVisualStyleBackColor = True
'
'Label5
'
Me.Label5.AutoSize = True
Me.Label5.Location = New System.Drawing.Point(286, 73)
Me.Label5.Name = "Label5"
Me.Label5.Size = New System.Drawing.Size(41, 12)
Me.Label5.TabIndex = 15
Me.Label5.Text = "串联符"
'
'Label6
'
Me.Label6.AutoSize = True
Me.Label6.Location = New System.Drawing.Point(118, 74)
Me.Label6.Name = "Label6"
Me.Label6.Size = New System.Drawing.Size(101, 12)
Me.Label6.TabIndex = 13
Me.Label6.Text = "分离数值"
'
'ModeFourFirstSpin
'
Me.ModeFourFirstSpin.Location = New System.Drawing.Point(66, 69)
Me.ModeFourFirstSpin.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
Me.ModeFourFirstSpin.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
Me.ModeFourFirstSpin.Name = "R4N1"
Me.ModeFourFirstSpin.Size = New System.Drawing.Size(50, 21)
Me.ModeFourFirstSpin.TabIndex = 12
Me.ModeFourFirstSpin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
Me.ModeFourFirstSpin.Value = New Decimal(New Integer() {1, 0, 0, 0})
'
'ModeFourRadio
'
Me.ModeFourRadio.AutoSize = True
Me.ModeFourRadio.Location = New System.Drawing.Point(17, 71)
Me.ModeFourRadio.Name = "R4"
Me.ModeFourRadio.Size = New System.Drawing.Size(47, 16)
Me.ModeFourRadio.TabIndex = 11
Me.ModeFourRadio.Text = "年月"
Me.ModeFourRadio.UseVisualStyleBackColor = True
'
'Label2
'
Me.Label2.AutoSize = True
Me.Label2.Location = New System.Drawing.Point(275, 47)
Me.Label2.Name = "Label2"
Me.Label2.Size = New System.Drawing.Size(65, 12)
Me.Label2.TabIndex = 5
Me.Label2.Text = ""
'
'ModeTwoSecondSpin
'
Me.ModeTwoSecondSpin.Location = New System.Drawing.Point(214, 43)
Me.ModeTwoSecondSpin.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
Me.ModeTwoSecondSpin.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
Me.ModeTwoSecondSpin.Name = "R2N2"
Me.ModeTwoSecondSpin.Size = New System.Drawing.Size(50, 21)
Me.ModeTwoSecondSpin.TabIndex = 4
Me.ModeTwoSecondSpin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
Me.ModeTwoSecondSpin.Value = New Decimal(New Integer() {1, 0, 0, 0})
'
'Label1
'
Me.Label1.AutoSize = True
Me.Label1.Location = New System.Drawing.Point(117, 46)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(89, 12)
Me.Label1.TabIndex = 3
Me.Label1.Text = "分割符"
'
'ModeTwoFirstSpin
'
Me.ModeTwoFirstSpin.Location = New System.Drawing.Point(65, 43)
Me.ModeTwoFirstSpin.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
Me.ModeTwoFirstSpin.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
Me.ModeTwoFirstSpin.Name = "R2N1"
Me.ModeTwoFirstSpin.Size = New System.Drawing.Size(50, 21)
Me.ModeTwoFirstSpin.TabIndex = 2
Me.ModeTwoFirstSpin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
Me.ModeTwoFirstSpin.Value = New Decimal(New Integer() {1, 0, 0, 0})
'
'ModeTwoRadio
'
Me.ModeTwoRadio.AutoSize = True
Me.ModeTwoRadio.Location = New System.Drawing.Point(16, 45)
Me.ModeTwoRadio.Name = "R2"
Me.ModeTwoRadio.Size = New System.Drawing.Size(47, 16)
Me.ModeTwoRadio.TabIndex = 1
Me.ModeTwoRadio.Text = "年月"
Me.ModeTwoRadio.UseVisualStyleBackColor = True
'
'ModeOneRadio
'
Me.ModeOneRadio.AutoSize = True
Me.ModeOneRadio.Checked = True
Me.ModeOneRadio.Location = New System.Drawing.Point(16, 20)
Me.ModeOneRadio.Name = "R1"
Me.ModeOneRadio.Size = New System.Drawing.Size(71, 16)
Me.ModeOneRadio.TabIndex = 0
Me.ModeOneRadio.TabStop = True
Me.ModeOneRadio.Text = "选择"
Me.ModeOneRadio.UseVisualStyleBackColor = True
'
'Command2
'
Me.Command2.BackColor = System.Drawing.SystemColors.Control
Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
Me.Command2.DialogResult = System.Windows.Forms.DialogResult.Cancel
Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Command2.Location = New System.Drawing.Point(299, 368)
Me.Command2.Margin = New System.Windows.Forms.Padding(2)
Me.Command2.Name = "Command2"
Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Command2.Size = New System.Drawing.Size(80, 30)
Me.Command2.TabIndex = 32
Me.Command2.Text = "取消"
Me.Command2.UseVisualStyleBackColor = False
'
'Command1
'
Me.Command1.BackColor = System.Drawing.SystemColors.Control
Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Command1.Location = New System.Drawing.Point(99, 368)
Me.Command1.Margin = New System.Windows.Forms.Padding(2)
Me.Command1.Name = "Command1"
Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Command1.Size = New System.Drawing.Size(87, 30)
Me.Command1.TabIndex = 31
Me.Command1.Text = "选择分离"
Me.Command1.UseVisualStyleBackColor = False
'
'Frame2
'
Me.Frame2.BackColor = System.Drawing.SystemColors.Control
Me.Frame2.Controls.Add(Me.FwOption3)
Me.Frame2.Controls.Add(Me.FwOption2)
Me.Frame2.Controls.Add(Me.FwOption1)
Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame2.Location = New System.Drawing.Point(5, 4)
Me.Frame2.Margin = New System.Windows.Forms.Padding(2)
Me.Frame2.Name = "Frame2"
Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Frame2.Size = New System.Drawing.Size(420, 41)
Me.Frame2.TabIndex = 27
Me.Frame2.TabStop = False
Me.Frame2.Text = "是否"
'
'FwOption3
'
Me.FwOption3.AutoSize = True
Me.FwOption3.BackColor = System.Drawing.SystemColors.Control
Me.FwOption3.Cursor = System.Windows.Forms.Cursors.Default
Me.FwOption3.ForeColor = System.Drawing.SystemColors.ControlText
Me.FwOption3.Location = New System.Drawing.Point(191, 17)
Me.FwOption3.Margin = New System.Windows.Forms.Padding(2)
Me.FwOption3.Name = ""
Me.FwOption3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.FwOption3.Size = New System.Drawing.Size(155, 16)
Me.FwOption3.TabIndex = 7
Me.FwOption3.Text = ""
Me.FwOption3.UseVisualStyleBackColor = False
'
'FwOption2
'
Me.FwOption2.AutoSize = True
Me.FwOption2.BackColor = System.Drawing.SystemColors.Control
Me.FwOption2.Cursor = System.Windows.Forms.Cursors.Default
Me.FwOption2.ForeColor = System.Drawing.SystemColors.ControlText
Me.FwOption2.Location = New System.Drawing.Point(96, 17)
Me.FwOption2.Margin = New System.Windows.Forms.Padding(2)
Me.FwOption2.Name = ""
Me.FwOption2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.FwOption2.Size = New System.Drawing.Size(83, 16)
Me.FwOption2.TabIndex = 6
Me.FwOption2.Text = ""
Me.FwOption2.UseVisualStyleBackColor = False
'
'FwOption1
'
Me.FwOption1.AutoSize = True
Me.FwOption1.BackColor = System.Drawing.SystemColors.Control
Me.FwOption1.Checked = True
Me.FwOption1.Cursor = System.Windows.Forms.Cursors.Default
Me.FwOption1.ForeColor = System.Drawing.SystemColors.ControlText
Me.FwOption1.Location = New System.Drawing.Point(7, 17)
Me.FwOption1.Margin = New System.Windows.Forms.Padding(2)
Me.FwOption1.Name = ""
Me.FwOption1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.FwOption1.Size = New System.Drawing.Size(71, 16)
Me.FwOption1.TabIndex = 5
Me.FwOption1.TabStop = True
Me.FwOption1.Text = ""
Me.FwOption1.UseVisualStyleBackColor = False
'
'GroupBox3
'
Me.GroupBox3.Controls.Add(Me.RadioButton7)
Me.GroupBox3.Controls.Add(Me.RadioButton6)
Me.GroupBox3.Location = New System.Drawing.Point(5, 319)
Me.GroupBox3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
Me.GroupBox3.Name = ""
Me.GroupBox3.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
Me.GroupBox3.Size = New System.Drawing.Size(424, 44)
Me.GroupBox3.TabIndex = 34
Me.GroupBox3.TabStop = False
Me.GroupBox3.Text = ""
'
'RadioButton7
'
Me.RadioButton7.AutoSize = True
Me.RadioButton7.Checked = True
Me.RadioButton7.Cursor = System.Windows.Forms.Cursors.Default
Me.RadioButton7.Location = New System.Drawing.Point(187, 18)
Me.RadioButton7.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
Me.RadioButton7.Name = "RadioButton7"
Me.RadioButton7.Size = New System.Drawing.Size(119, 16)
Me.RadioButton7.TabIndex = 0
Me.RadioButton7.TabStop = True
Me.RadioButton7.Text = "合并行高"
Me.RadioButton7.UseVisualStyleBackColor = True
'
'RadioButton6
'
Me.RadioButton6.AutoSize = True
Me.RadioButton6.Cursor = System.Windows.Forms.Cursors.Default
Me.RadioButton6.Location = New System.Drawing.Point(13, 19)
Me.RadioButton6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
Me.RadioButton6.Name = "RadioButton6"
Me.RadioButton6.Size = New System.Drawing.Size(119, 16)
Me.RadioButton6.TabIndex = 0
Me.RadioButton6.Text = "遍历所有sheet"
Me.RadioButton6.UseVisualStyleBackColor = True
'
'HighlightCheckBox
'
Me.HighlightCheckBox.AutoSize = True
Me.HighlightCheckBox.Checked = True
Me.HighlightCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
Me.HighlightCheckBox.Location = New System.Drawing.Point(19, 297)
Me.HighlightCheckBox.Name = "cHLGS"
Me.HighlightCheckBox.Size = New System.Drawing.Size(132, 16)
Me.HighlightCheckBox.TabIndex = 35
Me.HighlightCheckBox.Text = "遇隐藏处理隐藏与隐藏格式"
Me.HighlightCheckBox.UseVisualStyleBackColor = True
'
'LogCheckBox
'
Me.LogCheckBox.AutoSize = True
Me.LogCheckBox.Checked = True
Me.LogCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
Me.LogCheckBox.Location = New System.Drawing.Point(196, 298)
Me.LogCheckBox.Name = "cBL"
Me.LogCheckBox.Size = New System.Drawing.Size(144, 16)
Me.LogCheckBox.TabIndex = 36
Me.LogCheckBox.Text = "处理闭合，数据、公式清空"
Me.LogCheckBox.UseVisualStyleBackColor = True
'
'chk_PLnotClosing
'
Me.chk_PLnotClosing.AutoSize = True
Me.chk_PLnotClosing.Location = New System.Drawing.Point(442, 380)
Me.chk_PLnotClosing.Name = "chk_PLnotClosing"
Me.chk_PLnotClosing.Size = New System.Drawing.Size(240, 16)
Me.chk_PLnotClosing.TabIndex = 49
Me.chk_PLnotClosing.Text = "处理不闭,长度补齐"
Me.chk_PLnotClosing.UseVisualStyleBackColor = True
'
'ToolboxForm36
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.CancelButton = Me.Command2
Me.ClientSize = New System.Drawing.Size(436, 403)
Me.Controls.Add(Me.chk_PLnotClosing)
Me.Controls.Add(Me.LogCheckBox)
Me.Controls.Add(Me.HighlightCheckBox)
Me.Controls.Add(Me.GroupBox3)
Me.Controls.Add(Me.Button1)
Me.Controls.Add(Me.Frame1)
Me.Controls.Add(Me.Command2)
Me.Controls.Add(Me.Command1)
Me.Controls.Add(Me.Frame2)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
Me.Margin = New System.Windows.Forms.Padding(2)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "ZFCDX"
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "选择单元格内容自动分列"
Me.Frame1.ResumeLayout(False)
Me.Frame1.PerformLayout()
CType(Me.ModeFourSecondSpin, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.ModeSixSpin, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.ModeFiveSpin, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.ModeFourFirstSpin, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.ModeTwoSecondSpin, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.ModeTwoFirstSpin, System.ComponentModel.ISupportInitialize).EndInit()
Me.Frame2.ResumeLayout(False)
Me.Frame2.PerformLayout()
Me.GroupBox3.ResumeLayout(False)
Me.GroupBox3.PerformLayout()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
End Class
