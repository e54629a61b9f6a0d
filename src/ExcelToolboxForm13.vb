Partial Public Class ExcelToolboxForm13
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ExcelToolboxForm13))
        Me.Command2 = New System.Windows.Forms.Button
        Me.Command1 = New System.Windows.Forms.Button
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.DRTP_OptionDX = New System.Windows.Forms.RadioButton
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.DrtpDxbhCheck = New System.Windows.Forms.CheckBox
        Me.DrtpSdzhbCheck = New System.Windows.Forms.CheckBox
        Me.DrtpKdTextBox = New System.Windows.Forms.TextBox
        Me.DrtpGdTextBox = New System.Windows.Forms.TextBox
        Me.DRTP_Option3 = New System.Windows.Forms.RadioButton
        Me.DRTP_Option2 = New System.Windows.Forms.RadioButton
        Me.DRTP_Option1 = New System.Windows.Forms.RadioButton
        Me.SecondaryCheckBox = New System.Windows.Forms.CheckBox
        Me.DrtpSsxsCheck = New System.Windows.Forms.CheckBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.DRTP_chkCM = New System.Windows.Forms.CheckBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.ApplyButton = New System.Windows.Forms.Button
        Me.DRTP_ZBDR = New System.Windows.Forms.CheckBox
        Me.TertiaryCheckBox = New System.Windows.Forms.CheckBox
        Me.ModeComboBox = New System.Windows.Forms.ComboBox
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.清除所有文件夹记录ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HintLabel = New System.Windows.Forms.Label
        Me.DRTP_DBDR = New System.Windows.Forms.CheckBox
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.bClearML = New System.Windows.Forms.Button
        Me.FeatureCheckBox = New System.Windows.Forms.CheckBox
        Me.DrtpXskzmCheck = New System.Windows.Forms.CheckBox
        Me.Option5 = New System.Windows.Forms.RadioButton
        Me.Option4 = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.tLeftRightBlank = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.tUpDownBlank = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.DrtpTpwzCombo = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button1 = New System.Windows.Forms.Button
        Me.BrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.DRTP_MIDDLE = New System.Windows.Forms.RadioButton
        Me.DRTP_LEFT = New System.Windows.Forms.RadioButton
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel
        Me.Label2 = New System.Windows.Forms.Label
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(443, 418)
        Me.Command2.Margin = New System.Windows.Forms.Padding(2)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(89, 32)
        Me.Command2.TabIndex = 21
        Me.Command2.Text = "清空列表"
        Me.ToolTip1.SetToolTip(Me.Command2, "")
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(23, 418)
        Me.Command1.Margin = New System.Windows.Forms.Padding(2)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(145, 32)
        Me.Command1.TabIndex = 20
        Me.Command1.Text = "开始导入"
        Me.ToolTip1.SetToolTip(Me.Command1, "")
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.DRTP_OptionDX)
        Me.Frame2.Controls.Add(Me.LinkLabel2)
        Me.Frame2.Controls.Add(Me.DrtpDxbhCheck)
        Me.Frame2.Controls.Add(Me.DrtpSdzhbCheck)
        Me.Frame2.Controls.Add(Me.DrtpKdTextBox)
        Me.Frame2.Controls.Add(Me.DrtpGdTextBox)
        Me.Frame2.Controls.Add(Me.DRTP_Option3)
        Me.Frame2.Controls.Add(Me.DRTP_Option2)
        Me.Frame2.Controls.Add(Me.DRTP_Option1)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(5, 202)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(594, 91)
        Me.Frame2.TabIndex = 19
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "设置新文件命名后缀，用逗号隔开 序号,123,666"
        Me.ToolTip1.SetToolTip(Me.Frame2, "")
        '
        'DRTP_OptionDX
        '
        Me.DRTP_OptionDX.AutoSize = True
        Me.DRTP_OptionDX.BackColor = System.Drawing.SystemColors.Control
        Me.DRTP_OptionDX.Checked = True
        Me.DRTP_OptionDX.Cursor = System.Windows.Forms.Cursors.Default
        Me.DRTP_OptionDX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DRTP_OptionDX.Location = New System.Drawing.Point(402, 19)
        Me.DRTP_OptionDX.Margin = New System.Windows.Forms.Padding(2)
        Me.DRTP_OptionDX.Name = "DRTP_OptionDX"
        Me.DRTP_OptionDX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DRTP_OptionDX.Size = New System.Drawing.Size(167, 16)
        Me.DRTP_OptionDX.TabIndex = 29
        Me.DRTP_OptionDX.TabStop = True
        Me.DRTP_OptionDX.Text = ""
        Me.ToolTip1.SetToolTip(Me.DRTP_OptionDX, "")
        Me.DRTP_OptionDX.UseVisualStyleBackColor = False
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LinkLabel2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(408, 70)
        Me.LinkLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(29, 12)
        Me.LinkLabel2.TabIndex = 28
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "帮助"
        '
        'DrtpDxbhCheck
        '
        Me.DrtpDxbhCheck.AutoSize = True
        Me.DrtpDxbhCheck.Checked = True
        Me.DrtpDxbhCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DrtpDxbhCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.DrtpDxbhCheck.Location = New System.Drawing.Point(205, 69)
        Me.DrtpDxbhCheck.Margin = New System.Windows.Forms.Padding(2)
        Me.DrtpDxbhCheck.Name = "DrtpDxbhCheck"
        Me.DrtpDxbhCheck.Size = New System.Drawing.Size(144, 16)
        Me.DrtpDxbhCheck.TabIndex = 14
        Me.DrtpDxbhCheck.Text = "大小不变"
        Me.ToolTip1.SetToolTip(Me.DrtpDxbhCheck, "")
        Me.DrtpDxbhCheck.UseVisualStyleBackColor = True
        '
        'DrtpSdzhbCheck
        '
        Me.DrtpSdzhbCheck.AutoSize = True
        Me.DrtpSdzhbCheck.Checked = True
        Me.DrtpSdzhbCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DrtpSdzhbCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.DrtpSdzhbCheck.Location = New System.Drawing.Point(16, 66)
        Me.DrtpSdzhbCheck.Margin = New System.Windows.Forms.Padding(2)
        Me.DrtpSdzhbCheck.Name = "DrtpSdzhbCheck"
        Me.DrtpSdzhbCheck.Size = New System.Drawing.Size(84, 16)
        Me.DrtpSdzhbCheck.TabIndex = 13
        Me.DrtpSdzhbCheck.Text = ""
        Me.ToolTip1.SetToolTip(Me.DrtpSdzhbCheck, "")
        Me.DrtpSdzhbCheck.UseVisualStyleBackColor = True
        '
        'DrtpKdTextBox
        '
        Me.DrtpKdTextBox.AcceptsReturn = True
        Me.DrtpKdTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.DrtpKdTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DrtpKdTextBox.Enabled = False
        Me.DrtpKdTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DrtpKdTextBox.Location = New System.Drawing.Point(273, 41)
        Me.DrtpKdTextBox.Margin = New System.Windows.Forms.Padding(2)
        Me.DrtpKdTextBox.MaxLength = 0
        Me.DrtpKdTextBox.Name = "DrtpKdTextBox"
        Me.DrtpKdTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DrtpKdTextBox.Size = New System.Drawing.Size(63, 21)
        Me.DrtpKdTextBox.TabIndex = 12
        Me.DrtpKdTextBox.Text = "固定"
        Me.DrtpKdTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DrtpGdTextBox
        '
        Me.DrtpGdTextBox.AcceptsReturn = True
        Me.DrtpGdTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.DrtpGdTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DrtpGdTextBox.Enabled = False
        Me.DrtpGdTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DrtpGdTextBox.Location = New System.Drawing.Point(122, 41)
        Me.DrtpGdTextBox.Margin = New System.Windows.Forms.Padding(2)
        Me.DrtpGdTextBox.MaxLength = 0
        Me.DrtpGdTextBox.Name = "DrtpGdTextBox"
        Me.DrtpGdTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DrtpGdTextBox.Size = New System.Drawing.Size(65, 21)
        Me.DrtpGdTextBox.TabIndex = 11
        Me.DrtpGdTextBox.Text = "固定"
        Me.DrtpGdTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DRTP_Option3
        '
        Me.DRTP_Option3.AutoSize = True
        Me.DRTP_Option3.BackColor = System.Drawing.SystemColors.Control
        Me.DRTP_Option3.Cursor = System.Windows.Forms.Cursors.Default
        Me.DRTP_Option3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DRTP_Option3.Location = New System.Drawing.Point(14, 42)
        Me.DRTP_Option3.Margin = New System.Windows.Forms.Padding(2)
        Me.DRTP_Option3.Name = "DRTP_Option3"
        Me.DRTP_Option3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DRTP_Option3.Size = New System.Drawing.Size(359, 16)
        Me.DRTP_Option3.TabIndex = 10
        Me.DRTP_Option3.Text = "修改部分文件名(输入部分文件名包含的字符，一般按照待调整部分的开始和末尾匹配)"
        Me.DRTP_Option3.UseVisualStyleBackColor = False
        '
        'DRTP_Option2
        '
        Me.DRTP_Option2.AutoSize = True
        Me.DRTP_Option2.BackColor = System.Drawing.SystemColors.Control
        Me.DRTP_Option2.Cursor = System.Windows.Forms.Cursors.Default
        Me.DRTP_Option2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DRTP_Option2.Location = New System.Drawing.Point(206, 19)
        Me.DRTP_Option2.Margin = New System.Windows.Forms.Padding(2)
        Me.DRTP_Option2.Name = "DRTP_Option2"
        Me.DRTP_Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DRTP_Option2.Size = New System.Drawing.Size(167, 16)
        Me.DRTP_Option2.TabIndex = 9
        Me.DRTP_Option2.Text = "其中的文件名"
        Me.ToolTip1.SetToolTip(Me.DRTP_Option2, "")
        Me.DRTP_Option2.UseVisualStyleBackColor = False
        '
        'DRTP_Option1
        '
        Me.DRTP_Option1.AutoSize = True
        Me.DRTP_Option1.BackColor = System.Drawing.SystemColors.Control
        Me.DRTP_Option1.Cursor = System.Windows.Forms.Cursors.Default
        Me.DRTP_Option1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DRTP_Option1.Location = New System.Drawing.Point(14, 19)
        Me.DRTP_Option1.Margin = New System.Windows.Forms.Padding(2)
        Me.DRTP_Option1.Name = "DRTP_Option1"
        Me.DRTP_Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DRTP_Option1.Size = New System.Drawing.Size(167, 16)
        Me.DRTP_Option1.TabIndex = 8
        Me.DRTP_Option1.Text = "序号插入名字前"
        Me.ToolTip1.SetToolTip(Me.DRTP_Option1, "")
        Me.DRTP_Option1.UseVisualStyleBackColor = False
        '
        'SecondaryCheckBox
        '
        Me.SecondaryCheckBox.AutoSize = True
        Me.SecondaryCheckBox.ForeColor = System.Drawing.Color.Red
        Me.SecondaryCheckBox.Location = New System.Drawing.Point(41, 180)
        Me.SecondaryCheckBox.Margin = New System.Windows.Forms.Padding(2)
        Me.SecondaryCheckBox.Name = "SecondaryCheckBox"
        Me.SecondaryCheckBox.Size = New System.Drawing.Size(192, 16)
        Me.SecondaryCheckBox.TabIndex = 29
        Me.SecondaryCheckBox.Text = "1"
        Me.ToolTip1.SetToolTip(Me.SecondaryCheckBox, "")
        Me.SecondaryCheckBox.UseVisualStyleBackColor = True
        '
        'DrtpSsxsCheck
        '
        Me.DrtpSsxsCheck.AutoSize = True
        Me.DrtpSsxsCheck.Checked = True
        Me.DrtpSsxsCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DrtpSsxsCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.DrtpSsxsCheck.Location = New System.Drawing.Point(314, 180)
        Me.DrtpSsxsCheck.Margin = New System.Windows.Forms.Padding(2)
        Me.DrtpSsxsCheck.Name = "DrtpSsxsCheck"
        Me.DrtpSsxsCheck.Size = New System.Drawing.Size(168, 16)
        Me.DrtpSsxsCheck.TabIndex = 15
        Me.DrtpSsxsCheck.Text = "从数字开始"
        Me.DrtpSsxsCheck.UseVisualStyleBackColor = True
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.LinkLabel7)
        Me.Frame1.Controls.Add(Me.DRTP_chkCM)
        Me.Frame1.Controls.Add(Me.Button2)
        Me.Frame1.Controls.Add(Me.ApplyButton)
        Me.Frame1.Controls.Add(Me.DRTP_ZBDR)
        Me.Frame1.Controls.Add(Me.TertiaryCheckBox)
        Me.Frame1.Controls.Add(Me.ModeComboBox)
        Me.Frame1.Controls.Add(Me.HintLabel)
        Me.Frame1.Controls.Add(Me.DRTP_DBDR)
        Me.Frame1.Controls.Add(Me.LinkLabel3)
        Me.Frame1.Controls.Add(Me.bClearML)
        Me.Frame1.Controls.Add(Me.FeatureCheckBox)
        Me.Frame1.Controls.Add(Me.DrtpXskzmCheck)
        Me.Frame1.Controls.Add(Me.Option5)
        Me.Frame1.Controls.Add(Me.Option4)
        Me.Frame1.Controls.Add(Me.GroupBox2)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(5, 4)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(594, 168)
        Me.Frame1.TabIndex = 18
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "选择目录"
        '
        'DRTP_chkCM
        '
        Me.DRTP_chkCM.AutoSize = True
        Me.DRTP_chkCM.Location = New System.Drawing.Point(419, 70)
        Me.DRTP_chkCM.Name = "DRTP_chkCM"
        Me.DRTP_chkCM.Size = New System.Drawing.Size(168, 16)
        Me.DRTP_chkCM.TabIndex = 35
        Me.DRTP_chkCM.Text = "文件名后面"
        Me.DRTP_chkCM.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(478, 34)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(99, 30)
        Me.Button2.TabIndex = 34
        Me.Button2.Text = "保存文件列表"
        Me.ToolTip1.SetToolTip(Me.Button2, "")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ApplyButton
        '
        Me.ApplyButton.Location = New System.Drawing.Point(314, 34)
        Me.ApplyButton.Margin = New System.Windows.Forms.Padding(2)
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.Size = New System.Drawing.Size(161, 30)
        Me.ApplyButton.TabIndex = 25
        Me.ApplyButton.Text = "导入文件列表"
        Me.ToolTip1.SetToolTip(Me.ApplyButton, "")
        Me.ApplyButton.UseVisualStyleBackColor = True
        Me.ApplyButton.Visible = False
        '
        'DRTP_ZBDR
        '
        Me.DRTP_ZBDR.AutoSize = True
        Me.DRTP_ZBDR.Location = New System.Drawing.Point(37, 72)
        Me.DRTP_ZBDR.Margin = New System.Windows.Forms.Padding(2)
        Me.DRTP_ZBDR.Name = "DRTP_ZBDR"
        Me.DRTP_ZBDR.Size = New System.Drawing.Size(72, 16)
        Me.DRTP_ZBDR.TabIndex = 33
        Me.DRTP_ZBDR.Text = "最编前"
        Me.ToolTip1.SetToolTip(Me.DRTP_ZBDR, "")
        Me.DRTP_ZBDR.UseVisualStyleBackColor = True
        '
        'TertiaryCheckBox
        '
        Me.TertiaryCheckBox.AutoSize = True
        Me.TertiaryCheckBox.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TertiaryCheckBox.Location = New System.Drawing.Point(505, 96)
        Me.TertiaryCheckBox.Margin = New System.Windows.Forms.Padding(2)
        Me.TertiaryCheckBox.Name = "TertiaryCheckBox"
        Me.TertiaryCheckBox.Size = New System.Drawing.Size(84, 16)
        Me.TertiaryCheckBox.TabIndex = 30
        Me.TertiaryCheckBox.Text = "重置目录"
        Me.ToolTip1.SetToolTip(Me.TertiaryCheckBox, "")
        Me.TertiaryCheckBox.UseVisualStyleBackColor = True
        '
        'ModeComboBox
        '
        Me.ModeComboBox.BackColor = System.Drawing.Color.White
        Me.ModeComboBox.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ModeComboBox.FormattingEnabled = True
        Me.ModeComboBox.Location = New System.Drawing.Point(110, 94)
        Me.ModeComboBox.Margin = New System.Windows.Forms.Padding(2)
        Me.ModeComboBox.Name = "ModeComboBox"
        Me.ModeComboBox.Size = New System.Drawing.Size(362, 20)
        Me.ModeComboBox.TabIndex = 29
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.清除所有文件夹记录ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(197, 48)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(196, 22)
        Me.ToolStripMenuItem1.Text = "设置或更改当前目录"
        '
        '清除所有文件夹记录ToolStripMenuItem
        '
        Me.清除所有文件夹记录ToolStripMenuItem.Name = "清除所有文件夹记录ToolStripMenuItem"
        Me.清除所有文件夹记录ToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.清除所有文件夹记录ToolStripMenuItem.Text = "清除所有文件夹记录"
        '
        'HintLabel
        '
        Me.HintLabel.AutoSize = True
        Me.HintLabel.BackColor = System.Drawing.SystemColors.Control
        Me.HintLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HintLabel.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.HintLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HintLabel.Location = New System.Drawing.Point(11, 100)
        Me.HintLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.HintLabel.Name = "HintLabel"
        Me.HintLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HintLabel.Size = New System.Drawing.Size(101, 12)
        Me.HintLabel.TabIndex = 27
        Me.HintLabel.Text = "记忆的文件列表："
        Me.HintLabel.Visible = False
        '
        'DRTP_DBDR
        '
        Me.DRTP_DBDR.AutoSize = True
        Me.DRTP_DBDR.Location = New System.Drawing.Point(113, 70)
        Me.DRTP_DBDR.Margin = New System.Windows.Forms.Padding(2)
        Me.DRTP_DBDR.Name = "DRTP_DBDR"
        Me.DRTP_DBDR.Size = New System.Drawing.Size(300, 16)
        Me.DRTP_DBDR.TabIndex = 32
        Me.DRTP_DBDR.Text = "到汉字前（例如：3 月 3 日）"
        Me.ToolTip1.SetToolTip(Me.DRTP_DBDR, "")
        Me.DRTP_DBDR.UseVisualStyleBackColor = True
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LinkLabel3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LinkLabel3.Location = New System.Drawing.Point(318, 16)
        Me.LinkLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(29, 12)
        Me.LinkLabel3.TabIndex = 31
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "帮助"
        '
        'bClearML
        '
        Me.bClearML.AutoSize = True
        Me.bClearML.BackColor = System.Drawing.Color.Transparent
        Me.bClearML.Image = My.Resources._1
        Me.bClearML.Location = New System.Drawing.Point(476, 92)
        Me.bClearML.Margin = New System.Windows.Forms.Padding(2)
        Me.bClearML.Name = "bClearML"
        Me.bClearML.Size = New System.Drawing.Size(27, 22)
        Me.bClearML.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.bClearML, "")
        Me.bClearML.UseVisualStyleBackColor = False
        '
        'FeatureCheckBox
        '
        Me.FeatureCheckBox.AutoSize = True
        Me.FeatureCheckBox.Location = New System.Drawing.Point(203, 44)
        Me.FeatureCheckBox.Margin = New System.Windows.Forms.Padding(2)
        Me.FeatureCheckBox.Name = "FeatureCheckBox"
        Me.FeatureCheckBox.Size = New System.Drawing.Size(96, 16)
        Me.FeatureCheckBox.TabIndex = 24
        Me.FeatureCheckBox.Text = "模糊匹配"
        Me.ToolTip1.SetToolTip(Me.FeatureCheckBox, "")
        Me.FeatureCheckBox.UseVisualStyleBackColor = True
        '
        'DrtpXskzmCheck
        '
        Me.DrtpXskzmCheck.AutoSize = True
        Me.DrtpXskzmCheck.BackColor = System.Drawing.SystemColors.Control
        Me.DrtpXskzmCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.DrtpXskzmCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DrtpXskzmCheck.Location = New System.Drawing.Point(203, 17)
        Me.DrtpXskzmCheck.Margin = New System.Windows.Forms.Padding(2)
        Me.DrtpXskzmCheck.Name = "DrtpXskzmCheck"
        Me.DrtpXskzmCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DrtpXskzmCheck.Size = New System.Drawing.Size(84, 16)
        Me.DrtpXskzmCheck.TabIndex = 18
        Me.DrtpXskzmCheck.Text = "全部修改"
        Me.ToolTip1.SetToolTip(Me.DrtpXskzmCheck, "")
        Me.DrtpXskzmCheck.UseVisualStyleBackColor = False
        '
        'Option5
        '
        Me.Option5.AutoSize = True
        Me.Option5.BackColor = System.Drawing.SystemColors.Control
        Me.Option5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option5.Location = New System.Drawing.Point(8, 43)
        Me.Option5.Margin = New System.Windows.Forms.Padding(2)
        Me.Option5.Name = "Option5"
        Me.Option5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option5.Size = New System.Drawing.Size(179, 16)
        Me.Option5.TabIndex = 20
        Me.Option5.TabStop = True
        Me.Option5.Text = "自选方式"
        Me.ToolTip1.SetToolTip(Me.Option5, "")
        Me.Option5.UseVisualStyleBackColor = False
        '
        'Option4
        '
        Me.Option4.AutoSize = True
        Me.Option4.BackColor = System.Drawing.SystemColors.Control
        Me.Option4.Checked = True
        Me.Option4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option4.Location = New System.Drawing.Point(8, 18)
        Me.Option4.Margin = New System.Windows.Forms.Padding(2)
        Me.Option4.Name = "Option4"
        Me.Option4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option4.Size = New System.Drawing.Size(155, 16)
        Me.Option4.TabIndex = 19
        Me.Option4.TabStop = True
        Me.Option4.Text = "第几个文件"
        Me.ToolTip1.SetToolTip(Me.Option4, "")
        Me.Option4.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tLeftRightBlank)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.tUpDownBlank)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.DrtpTpwzCombo)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 113)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Size = New System.Drawing.Size(582, 48)
        Me.GroupBox2.TabIndex = 23
        Me.GroupBox2.TabStop = False
        '
        'tLeftRightBlank
        '
        Me.tLeftRightBlank.Location = New System.Drawing.Point(503, 16)
        Me.tLeftRightBlank.Margin = New System.Windows.Forms.Padding(2)
        Me.tLeftRightBlank.Name = "tLeftRightBlank"
        Me.tLeftRightBlank.Size = New System.Drawing.Size(43, 21)
        Me.tLeftRightBlank.TabIndex = 26
        Me.tLeftRightBlank.Text = ""
        Me.tLeftRightBlank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.tLeftRightBlank, "")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(434, 21)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 12)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = ""
        Me.ToolTip1.SetToolTip(Me.Label8, "")
        '
        'tUpDownBlank
        '
        Me.tUpDownBlank.Location = New System.Drawing.Point(340, 17)
        Me.tUpDownBlank.Margin = New System.Windows.Forms.Padding(2)
        Me.tUpDownBlank.Name = "tUpDownBlank"
        Me.tUpDownBlank.Size = New System.Drawing.Size(44, 21)
        Me.tUpDownBlank.TabIndex = 24
        Me.tUpDownBlank.Text = ""
        Me.tUpDownBlank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.tUpDownBlank, "")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(277, 21)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 12)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "调整部分"
        Me.ToolTip1.SetToolTip(Me.Label7, "")
        '
        'DrtpTpwzCombo
        '
        Me.DrtpTpwzCombo.BackColor = System.Drawing.SystemColors.Window
        Me.DrtpTpwzCombo.Cursor = System.Windows.Forms.Cursors.Default
        Me.DrtpTpwzCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DrtpTpwzCombo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DrtpTpwzCombo.Items.AddRange(New Object() {"", "", "", "", ""})
        Me.DrtpTpwzCombo.Location = New System.Drawing.Point(104, 18)
        Me.DrtpTpwzCombo.Margin = New System.Windows.Forms.Padding(2)
        Me.DrtpTpwzCombo.Name = "DrtpTpwzCombo"
        Me.DrtpTpwzCombo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DrtpTpwzCombo.Size = New System.Drawing.Size(140, 20)
        Me.DrtpTpwzCombo.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.DrtpTpwzCombo, "")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 21)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 12)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "序号放在.."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(14, 367)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(353, 12)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "文件名按日:"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = ""
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(252, 418)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(89, 32)
        Me.Button1.TabIndex = 28
        Me.Button1.Text = "重置"
        Me.ToolTip1.SetToolTip(Me.Button1, "")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(373, 367)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(226, 12)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "序号原则，选择1序号在所选的文件个数；"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.DRTP_MIDDLE)
        Me.GroupBox1.Controls.Add(Me.DRTP_LEFT)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 289)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(595, 42)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 12)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "当前Excel表格文件目录："
        '
        'DRTP_MIDDLE
        '
        Me.DRTP_MIDDLE.AutoSize = True
        Me.DRTP_MIDDLE.Cursor = System.Windows.Forms.Cursors.Default
        Me.DRTP_MIDDLE.Location = New System.Drawing.Point(315, 16)
        Me.DRTP_MIDDLE.Margin = New System.Windows.Forms.Padding(2)
        Me.DRTP_MIDDLE.Name = "DRTP_MIDDLE"
        Me.DRTP_MIDDLE.Size = New System.Drawing.Size(71, 16)
        Me.DRTP_MIDDLE.TabIndex = 1
        Me.DRTP_MIDDLE.TabStop = True
        Me.DRTP_MIDDLE.Text = "中间"
        Me.DRTP_MIDDLE.UseVisualStyleBackColor = True
        '
        'DRTP_LEFT
        '
        Me.DRTP_LEFT.AutoSize = True
        Me.DRTP_LEFT.Checked = True
        Me.DRTP_LEFT.Cursor = System.Windows.Forms.Cursors.Default
        Me.DRTP_LEFT.Location = New System.Drawing.Point(173, 16)
        Me.DRTP_LEFT.Margin = New System.Windows.Forms.Padding(2)
        Me.DRTP_LEFT.Name = "DRTP_LEFT"
        Me.DRTP_LEFT.Size = New System.Drawing.Size(71, 16)
        Me.DRTP_LEFT.TabIndex = 0
        Me.DRTP_LEFT.TabStop = True
        Me.DRTP_LEFT.Text = ""
        Me.DRTP_LEFT.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LinkLabel1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(191, 342)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(125, 12)
        Me.LinkLabel1.TabIndex = 27
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "点此帮助联系添加序号时间顺序"
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LinkLabel4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LinkLabel4.Location = New System.Drawing.Point(11, 342)
        Me.LinkLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(125, 12)
        Me.LinkLabel4.TabIndex = 30
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "点此打开附件所在文件夹"
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Location = New System.Drawing.Point(365, 342)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(77, 12)
        Me.LinkLabel5.TabIndex = 31
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "排序常见问题"
        '
        'LinkLabel6
        '
        Me.LinkLabel6.AutoSize = True
        Me.LinkLabel6.Location = New System.Drawing.Point(497, 342)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Size = New System.Drawing.Size(77, 12)
        Me.LinkLabel6.TabIndex = 32
        Me.LinkLabel6.TabStop = True
        Me.LinkLabel6.Text = "重新搜索帮助"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(14, 392)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(584, 12)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "选择顺序，从上至下，方便调整，如选择日期，点添加按钮按后缀名类别分后缀类别依次增加"
        '
        'LinkLabel7
        '
        Me.LinkLabel7.AutoSize = True
        Me.LinkLabel7.Location = New System.Drawing.Point(357, 16)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Size = New System.Drawing.Size(113, 12)
        Me.LinkLabel7.TabIndex = 36
        Me.LinkLabel7.TabStop = True
        Me.LinkLabel7.Text = "帮助"
        '
        'ExcelToolboxForm13
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Command2
        Me.ClientSize = New System.Drawing.Size(602, 458)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LinkLabel6)
        Me.Controls.Add(Me.LinkLabel5)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.LinkLabel4)
        Me.Controls.Add(Me.SecondaryCheckBox)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DrtpSsxsCheck)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Label3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ExcelToolboxForm13"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "批量添加图片文件"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
