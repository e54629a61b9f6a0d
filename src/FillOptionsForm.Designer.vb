Partial Class FillOptionsForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.Oformula = New System.Windows.Forms.RadioButton()
        Me.OValue = New System.Windows.Forms.RadioButton()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.FillModeThree = New System.Windows.Forms.RadioButton()
        Me.FillModeTwo = New System.Windows.Forms.RadioButton()
        Me.FillModeOne = New System.Windows.Forms.RadioButton()
        Me.chk_PLnotClosing = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cBlankCell = New System.Windows.Forms.CheckBox()
        Me.KjCheck = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FirstNumeric = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.QmCheck = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.SecondNumeric = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.HmCheck = New System.Windows.Forms.CheckBox()
        Me.OnlyFormula = New System.Windows.Forms.CheckBox()
        Me.OnlyValue = New System.Windows.Forms.CheckBox()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.FirstNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.SecondNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.OnlyValue)
        Me.Frame3.Controls.Add(Me.OnlyFormula)
        Me.Frame3.Controls.Add(Me.Oformula)
        Me.Frame3.Controls.Add(Me.OValue)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(7, 215)
        Me.Frame3.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(479, 49)
        Me.Frame3.TabIndex = 21
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "粘贴内容2行"
        '
        'Oformula
        '
        Me.Oformula.AutoSize = True
        Me.Oformula.BackColor = System.Drawing.SystemColors.Control
        Me.Oformula.Cursor = System.Windows.Forms.Cursors.Default
        Me.Oformula.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Oformula.Location = New System.Drawing.Point(254, 22)
        Me.Oformula.Margin = New System.Windows.Forms.Padding(2)
        Me.Oformula.Name = "Oformula"
        Me.Oformula.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oformula.Size = New System.Drawing.Size(71, 16)
        Me.Oformula.TabIndex = 14
        Me.Oformula.TabStop = True
        Me.Oformula.Text = ""
        Me.Oformula.UseVisualStyleBackColor = False
        '
        'OValue
        '
        Me.OValue.AutoSize = True
        Me.OValue.BackColor = System.Drawing.SystemColors.Control
        Me.OValue.Checked = True
        Me.OValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.OValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OValue.Location = New System.Drawing.Point(10, 23)
        Me.OValue.Margin = New System.Windows.Forms.Padding(2)
        Me.OValue.Name = "OValue"
        Me.OValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OValue.Size = New System.Drawing.Size(59, 16)
        Me.OValue.TabIndex = 13
        Me.OValue.TabStop = True
        Me.OValue.Text = "数值表"
        Me.OValue.UseVisualStyleBackColor = False
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(206, 17)
        Me.Text1.Margin = New System.Windows.Forms.Padding(2)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(264, 21)
        Me.Text1.TabIndex = 15
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(338, 319)
        Me.Command2.Margin = New System.Windows.Forms.Padding(2)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(84, 32)
        Me.Command2.TabIndex = 25
        Me.Command2.Text = "取消"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(47, 319)
        Me.Command1.Margin = New System.Windows.Forms.Padding(2)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(82, 32)
        Me.Command1.TabIndex = 24
        Me.Command1.Text = "确定"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.None
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(163, 319)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(88, 32)
        Me.Button1.TabIndex = 26
        Me.Button1.Text = "帮助(&H)"
        Me.ToolTip1.SetToolTip(Me.Button1, "")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.FillModeThree)
        Me.Frame2.Controls.Add(Me.FillModeTwo)
        Me.Frame2.Controls.Add(Me.FillModeOne)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(10, 4)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(476, 41)
        Me.Frame2.TabIndex = 19
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "制作方式(单源表特别说明,如选择覆盖制作时,会自动保存原文件后再执行干预去处置,请慎用"
        '
        'FW3
        '
        Me.FillModeThree.AutoSize = True
        Me.FillModeThree.BackColor = System.Drawing.SystemColors.Control
        Me.FillModeThree.Cursor = System.Windows.Forms.Cursors.Default
        Me.FillModeThree.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FillModeThree.Location = New System.Drawing.Point(284, 14)
        Me.FillModeThree.Margin = New System.Windows.Forms.Padding(2)
        Me.FillModeThree.Name = "FW3"
        Me.FillModeThree.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FillModeThree.Size = New System.Drawing.Size(155, 16)
        Me.FillModeThree.TabIndex = 7
        Me.FillModeThree.Text = "自定义"
        Me.FillModeThree.UseVisualStyleBackColor = False
        '
        'FW2
        '
        Me.FillModeTwo.AutoSize = True
        Me.FillModeTwo.BackColor = System.Drawing.SystemColors.Control
        Me.FillModeTwo.Cursor = System.Windows.Forms.Cursors.Default
        Me.FillModeTwo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FillModeTwo.Location = New System.Drawing.Point(150, 14)
        Me.FillModeTwo.Margin = New System.Windows.Forms.Padding(2)
        Me.FillModeTwo.Name = "FW2"
        Me.FillModeTwo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FillModeTwo.Size = New System.Drawing.Size(83, 16)
        Me.FillModeTwo.TabIndex = 6
        Me.FillModeTwo.Text = "分别制作表"
        Me.FillModeTwo.UseVisualStyleBackColor = False
        '
        'FW1
        '
        Me.FillModeOne.AutoSize = True
        Me.FillModeOne.BackColor = System.Drawing.SystemColors.Control
        Me.FillModeOne.Checked = True
        Me.FillModeOne.Cursor = System.Windows.Forms.Cursors.Default
        Me.FillModeOne.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FillModeOne.Location = New System.Drawing.Point(7, 14)
        Me.FillModeOne.Margin = New System.Windows.Forms.Padding(2)
        Me.FillModeOne.Name = "FW1"
        Me.FillModeOne.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FillModeOne.Size = New System.Drawing.Size(71, 16)
        Me.FillModeOne.TabIndex = 5
        Me.FillModeOne.TabStop = True
        Me.FillModeOne.Text = "选择区域"
        Me.FillModeOne.UseVisualStyleBackColor = False
        '
        'chk_PLnotClosing
        '
        Me.chk_PLnotClosing.AutoSize = True
        Me.chk_PLnotClosing.Location = New System.Drawing.Point(444, 273)
        Me.chk_PLnotClosing.Name = "chk_PLnotClosing"
        Me.chk_PLnotClosing.Size = New System.Drawing.Size(240, 16)
        Me.chk_PLnotClosing.TabIndex = 49
        Me.chk_PLnotClosing.Text = "横向扩展时,            行无边框单元格不封闭"
        Me.chk_PLnotClosing.UseVisualStyleBackColor = True
        Me.chk_PLnotClosing.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(142, 297)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(335, 12)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = ""
        '
        'cBlankCell
        '
        Me.cBlankCell.AutoSize = True
        Me.cBlankCell.Location = New System.Drawing.Point(8, 296)
        Me.cBlankCell.Name = "cBlankCell"
        Me.cBlankCell.Size = New System.Drawing.Size(132, 16)
        Me.cBlankCell.TabIndex = 51
        Me.cBlankCell.Text = "覆盖粘贴源空单元格"
        Me.cBlankCell.UseVisualStyleBackColor = True
        '
        'cKJ
        '
        Me.KjCheck.AutoSize = True
        Me.KjCheck.Checked = True
        Me.KjCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KjCheck.Location = New System.Drawing.Point(7, 273)
        Me.KjCheck.Name = "cKJ"
        Me.KjCheck.Size = New System.Drawing.Size(264, 16)
        Me.KjCheck.TabIndex = 52
        Me.KjCheck.Text = ""
        Me.KjCheck.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Text1)
        Me.GroupBox1.Controls.Add(Me.FirstNumeric)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 69)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(476, 72)
        Me.GroupBox1.TabIndex = 53
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(11, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(401, 12)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "粘贴区域 1"
        '
        'N1
        '
        Me.FirstNumeric.Location = New System.Drawing.Point(53, 18)
        Me.FirstNumeric.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.FirstNumeric.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.FirstNumeric.Name = "N1"
        Me.FirstNumeric.Size = New System.Drawing.Size(49, 21)
        Me.FirstNumeric.TabIndex = 13
        Me.FirstNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FirstNumeric.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(108, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(101, 12)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "提取域数量"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "行数"
        '
        'cQM
        '
        Me.QmCheck.AutoSize = True
        Me.QmCheck.Location = New System.Drawing.Point(28, 54)
        Me.QmCheck.Name = "cQM"
        Me.QmCheck.Size = New System.Drawing.Size(96, 16)
        Me.QmCheck.TabIndex = 54
        Me.QmCheck.Text = "依次粘贴到列"
        Me.QmCheck.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Text2)
        Me.GroupBox2.Controls.Add(Me.SecondNumeric)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 164)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(476, 43)
        Me.GroupBox2.TabIndex = 54
        Me.GroupBox2.TabStop = False
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.SystemColors.Window
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.Location = New System.Drawing.Point(226, 15)
        Me.Text2.Margin = New System.Windows.Forms.Padding(2)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = "Text2"
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(244, 21)
        Me.Text2.TabIndex = 15
        '
        'N2
        '
        Me.SecondNumeric.Location = New System.Drawing.Point(73, 16)
        Me.SecondNumeric.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.SecondNumeric.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SecondNumeric.Name = "N2"
        Me.SecondNumeric.Size = New System.Drawing.Size(49, 21)
        Me.SecondNumeric.TabIndex = 13
        Me.SecondNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.SecondNumeric.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(128, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 12)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "每域计算总行数"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "粘贴数据"
        '
        'cHM
        '
        Me.HmCheck.AutoSize = True
        Me.HmCheck.Location = New System.Drawing.Point(25, 150)
        Me.HmCheck.Name = "cHM"
        Me.HmCheck.Size = New System.Drawing.Size(96, 16)
        Me.HmCheck.TabIndex = 54
        Me.HmCheck.Text = "依次粘贴到行"
        Me.HmCheck.UseVisualStyleBackColor = True
        '
        'OnlyFormula
        '
        Me.OnlyFormula.AutoSize = True
        Me.OnlyFormula.Checked = True
        Me.OnlyFormula.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OnlyFormula.Enabled = False
        Me.OnlyFormula.Location = New System.Drawing.Point(335, 23)
        Me.OnlyFormula.Name = "OnlyFormula"
        Me.OnlyFormula.Size = New System.Drawing.Size(120, 16)
        Me.OnlyFormula.TabIndex = 16
        Me.OnlyFormula.Text = "只选择公式单元格"
        Me.OnlyFormula.UseVisualStyleBackColor = True
        '
        'OnlyValue
        '
        Me.OnlyValue.AutoSize = True
        Me.OnlyValue.Checked = True
        Me.OnlyValue.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OnlyValue.Location = New System.Drawing.Point(74, 23)
        Me.OnlyValue.Name = "OnlyValue"
        Me.OnlyValue.Size = New System.Drawing.Size(120, 16)
        Me.OnlyValue.TabIndex = 17
        Me.OnlyValue.Text = "数值"
        Me.OnlyValue.UseVisualStyleBackColor = True
        '
        'ZJDYGNR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Command2
        Me.ClientSize = New System.Drawing.Size(492, 361)
        Me.Controls.Add(Me.QmCheck)
        Me.Controls.Add(Me.HmCheck)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.KjCheck)
        Me.Controls.Add(Me.cBlankCell)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.chk_PLnotClosing)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Frame2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ZJDYGNR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "组件功能设置"
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.FirstNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.SecondNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
