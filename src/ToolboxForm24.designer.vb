Partial Class ToolboxForm24
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SJS_TextBox1 = New System.Windows.Forms.TextBox()
        Me.SJS_Button1 = New System.Windows.Forms.Button()
        Me.EnableCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SJS_Button2 = New System.Windows.Forms.Button()
        Me.SJS_Button3 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SJS_NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.SJS_Button4 = New System.Windows.Forms.Button()
        Me.SJS_Text1 = New System.Windows.Forms.TextBox()
        Me.VScroll1 = New System.Windows.Forms.VScrollBar()
        Me.SJS_Text2 = New System.Windows.Forms.TextBox()
        Me.VScroll2 = New System.Windows.Forms.VScrollBar()
        Me.ConfirmCheckBox = New System.Windows.Forms.CheckBox()
        Me.SizeComboBox = New System.Windows.Forms.ComboBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.XM_female = New System.Windows.Forms.CheckBox()
        Me.XM_male = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.XM_TextBox1 = New System.Windows.Forms.TextBox()
        Me.XM_Button1 = New System.Windows.Forms.Button()
        Me.AcceptCheckBox = New System.Windows.Forms.CheckBox()
        Me.QdButton = New System.Windows.Forms.Button()
        Me.XM_help = New System.Windows.Forms.Button()
        Me.XM_exit = New System.Windows.Forms.Button()
        Me.XM_ZDXing = New System.Windows.Forms.CheckBox()
        Me.XinComboBox = New System.Windows.Forms.ComboBox()
        Me.ZjmCheckBox = New System.Windows.Forms.CheckBox()
        CType(Me.SJS_NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Location = New System.Drawing.Point(19, 19)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "调色板颜色:"
        '
        'SJS_TextBox1
        '
        Me.SJS_TextBox1.Location = New System.Drawing.Point(92, 14)
        Me.SJS_TextBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.SJS_TextBox1.Name = "SJS_TextBox1"
        Me.SJS_TextBox1.ReadOnly = True
        Me.SJS_TextBox1.Size = New System.Drawing.Size(179, 21)
        Me.SJS_TextBox1.TabIndex = 1
        Me.SJS_TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SJS_Button1
        '
        Me.SJS_Button1.Location = New System.Drawing.Point(275, 14)
        Me.SJS_Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.SJS_Button1.Name = "SJS_Button1"
        Me.SJS_Button1.Size = New System.Drawing.Size(25, 22)
        Me.SJS_Button1.TabIndex = 2
        Me.SJS_Button1.Text = "+"
        Me.SJS_Button1.UseVisualStyleBackColor = True
        '
        'EnableCheckBox
        '
        Me.EnableCheckBox.AutoSize = True
        Me.EnableCheckBox.Checked = True
        Me.EnableCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnableCheckBox.Location = New System.Drawing.Point(338, 19)
        Me.EnableCheckBox.Margin = New System.Windows.Forms.Padding(2)
        Me.EnableCheckBox.Name = "EnableCheckBox"
        Me.EnableCheckBox.Size = New System.Drawing.Size(60, 16)
        Me.EnableCheckBox.TabIndex = 3
        Me.EnableCheckBox.Text = "不存在"
        Me.EnableCheckBox.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Location = New System.Drawing.Point(19, 123)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "数据来源:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Location = New System.Drawing.Point(157, 123)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "开始列："
        '
        'SJS_Button2
        '
        Me.SJS_Button2.Location = New System.Drawing.Point(39, 172)
        Me.SJS_Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.SJS_Button2.Name = "SJS_Button2"
        Me.SJS_Button2.Size = New System.Drawing.Size(76, 31)
        Me.SJS_Button2.TabIndex = 8
        Me.SJS_Button2.Text = "确定"
        Me.SJS_Button2.UseVisualStyleBackColor = True
        '
        'SJS_Button3
        '
        Me.SJS_Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.SJS_Button3.Location = New System.Drawing.Point(292, 172)
        Me.SJS_Button3.Margin = New System.Windows.Forms.Padding(2)
        Me.SJS_Button3.Name = "SJS_Button3"
        Me.SJS_Button3.Size = New System.Drawing.Size(91, 31)
        Me.SJS_Button3.TabIndex = 9
        Me.SJS_Button3.Text = "取消"
        Me.SJS_Button3.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.Location = New System.Drawing.Point(17, 51)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(341, 12)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "索引方式"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Location = New System.Drawing.Point(290, 123)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "保留小数点:"
        '
        'SJS_NumericUpDown1
        '
        Me.SJS_NumericUpDown1.Location = New System.Drawing.Point(348, 119)
        Me.SJS_NumericUpDown1.Margin = New System.Windows.Forms.Padding(2)
        Me.SJS_NumericUpDown1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.SJS_NumericUpDown1.Name = "SJS_NumericUpDown1"
        Me.SJS_NumericUpDown1.Size = New System.Drawing.Size(35, 21)
        Me.SJS_NumericUpDown1.TabIndex = 12
        Me.SJS_NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SJS_Button4
        '
        Me.SJS_Button4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.SJS_Button4.Location = New System.Drawing.Point(152, 172)
        Me.SJS_Button4.Margin = New System.Windows.Forms.Padding(2)
        Me.SJS_Button4.Name = "SJS_Button4"
        Me.SJS_Button4.Size = New System.Drawing.Size(76, 31)
        Me.SJS_Button4.TabIndex = 13
        Me.SJS_Button4.Text = "取消"
        Me.SJS_Button4.UseVisualStyleBackColor = True
        '
        'SJS_Text1
        '
        Me.SJS_Text1.AcceptsReturn = True
        Me.SJS_Text1.BackColor = System.Drawing.SystemColors.Window
        Me.SJS_Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SJS_Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SJS_Text1.Location = New System.Drawing.Point(74, 119)
        Me.SJS_Text1.Margin = New System.Windows.Forms.Padding(2)
        Me.SJS_Text1.MaxLength = 0
        Me.SJS_Text1.Name = "SJS_Text1"
        Me.SJS_Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SJS_Text1.Size = New System.Drawing.Size(50, 21)
        Me.SJS_Text1.TabIndex = 23
        Me.SJS_Text1.Text = "A"
        Me.SJS_Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'VScroll1
        '
        Me.VScroll1.Cursor = System.Windows.Forms.Cursors.Default
        Me.VScroll1.LargeChange = 1
        Me.VScroll1.Location = New System.Drawing.Point(125, 120)
        Me.VScroll1.Maximum = 1000000
        Me.VScroll1.Minimum = 1
        Me.VScroll1.Name = "VScroll1"
        Me.VScroll1.Size = New System.Drawing.Size(18, 17)
        Me.VScroll1.TabIndex = 22
        Me.VScroll1.TabStop = True
        Me.VScroll1.Value = 1
        '
        'SJS_Text2
        '
        Me.SJS_Text2.AcceptsReturn = True
        Me.SJS_Text2.BackColor = System.Drawing.SystemColors.Window
        Me.SJS_Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SJS_Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SJS_Text2.Location = New System.Drawing.Point(209, 118)
        Me.SJS_Text2.Margin = New System.Windows.Forms.Padding(2)
        Me.SJS_Text2.MaxLength = 0
        Me.SJS_Text2.Name = "SJS_Text2"
        Me.SJS_Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SJS_Text2.Size = New System.Drawing.Size(50, 21)
        Me.SJS_Text2.TabIndex = 25
        Me.SJS_Text2.Text = ""
        Me.SJS_Text2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'VScroll2
        '
        Me.VScroll2.Cursor = System.Windows.Forms.Cursors.Default
        Me.VScroll2.LargeChange = 1
        Me.VScroll2.Location = New System.Drawing.Point(255, 119)
        Me.VScroll2.Maximum = 1000000
        Me.VScroll2.Minimum = 1
        Me.VScroll2.Name = "VScroll2"
        Me.VScroll2.Size = New System.Drawing.Size(18, 17)
        Me.VScroll2.TabIndex = 24
        Me.VScroll2.TabStop = True
        Me.VScroll2.Value = 100
        '
        'ConfirmCheckBox
        '
        Me.ConfirmCheckBox.AutoSize = True
        Me.ConfirmCheckBox.Location = New System.Drawing.Point(24, 86)
        Me.ConfirmCheckBox.Name = "ConfirmCheckBox"
        Me.ConfirmCheckBox.Size = New System.Drawing.Size(132, 16)
        Me.ConfirmCheckBox.TabIndex = 26
        Me.ConfirmCheckBox.Text = "创建初始化"
        Me.ConfirmCheckBox.UseVisualStyleBackColor = True
        '
        'SizeComboBox
        '
        Me.SizeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SizeComboBox.FormattingEnabled = True
        Me.SizeComboBox.Items.AddRange(New Object() {"", "A", "", "", "", "", "", "", "", ""})
        Me.SizeComboBox.Location = New System.Drawing.Point(160, 82)
        Me.SizeComboBox.Name = "SizeComboBox"
        Me.SizeComboBox.Size = New System.Drawing.Size(38, 20)
        Me.SizeComboBox.TabIndex = 27
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ItemSize = New System.Drawing.Size(72, 25)
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(438, 253)
        Me.TabControl1.TabIndex = 28
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.SizeComboBox)
        Me.TabPage1.Controls.Add(Me.SJS_TextBox1)
        Me.TabPage1.Controls.Add(Me.ConfirmCheckBox)
        Me.TabPage1.Controls.Add(Me.SJS_Button1)
        Me.TabPage1.Controls.Add(Me.SJS_Text2)
        Me.TabPage1.Controls.Add(Me.EnableCheckBox)
        Me.TabPage1.Controls.Add(Me.VScroll2)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.SJS_Text1)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.VScroll1)
        Me.TabPage1.Controls.Add(Me.SJS_Button2)
        Me.TabPage1.Controls.Add(Me.SJS_Button4)
        Me.TabPage1.Controls.Add(Me.SJS_Button3)
        Me.TabPage1.Controls.Add(Me.SJS_NumericUpDown1)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(430, 220)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "设置数据库"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.XinComboBox)
        Me.TabPage2.Controls.Add(Me.ZjmCheckBox)
        Me.TabPage2.Controls.Add(Me.XM_ZDXing)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.XM_female)
        Me.TabPage2.Controls.Add(Me.XM_male)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.XM_TextBox1)
        Me.TabPage2.Controls.Add(Me.XM_Button1)
        Me.TabPage2.Controls.Add(Me.AcceptCheckBox)
        Me.TabPage2.Controls.Add(Me.QdButton)
        Me.TabPage2.Controls.Add(Me.XM_help)
        Me.TabPage2.Controls.Add(Me.XM_exit)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(430, 220)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "数据关联"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.Location = New System.Drawing.Point(13, 67)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(408, 12)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "要求符合下列要求的数据："
        '
        'XM_female
        '
        Me.XM_female.AutoSize = True
        Me.XM_female.Checked = True
        Me.XM_female.CheckState = System.Windows.Forms.CheckState.Checked
        Me.XM_female.Location = New System.Drawing.Point(222, 127)
        Me.XM_female.Name = "XM_female"
        Me.XM_female.Size = New System.Drawing.Size(72, 16)
        Me.XM_female.TabIndex = 23
        Me.XM_female.Text = "女"
        Me.XM_female.UseVisualStyleBackColor = True
        '
        'XM_male
        '
        Me.XM_male.AutoSize = True
        Me.XM_male.Checked = True
        Me.XM_male.CheckState = System.Windows.Forms.CheckState.Checked
        Me.XM_male.Location = New System.Drawing.Point(15, 127)
        Me.XM_male.Name = "XM_male"
        Me.XM_male.Size = New System.Drawing.Size(72, 16)
        Me.XM_male.TabIndex = 22
        Me.XM_male.Text = "男"
        Me.XM_male.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 46)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(353, 12)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "发现图片路径"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Location = New System.Drawing.Point(19, 19)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 12)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "调色板颜色:"
        '
        'XM_TextBox1
        '
        Me.XM_TextBox1.Location = New System.Drawing.Point(92, 14)
        Me.XM_TextBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.XM_TextBox1.Name = "XM_TextBox1"
        Me.XM_TextBox1.ReadOnly = True
        Me.XM_TextBox1.Size = New System.Drawing.Size(179, 21)
        Me.XM_TextBox1.TabIndex = 18
        Me.XM_TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'XM_Button1
        '
        Me.XM_Button1.Location = New System.Drawing.Point(275, 14)
        Me.XM_Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.XM_Button1.Name = "XM_Button1"
        Me.XM_Button1.Size = New System.Drawing.Size(25, 22)
        Me.XM_Button1.TabIndex = 19
        Me.XM_Button1.Text = "+"
        Me.XM_Button1.UseVisualStyleBackColor = True
        '
        'AcceptCheckBox
        '
        Me.AcceptCheckBox.AutoSize = True
        Me.AcceptCheckBox.Location = New System.Drawing.Point(338, 19)
        Me.AcceptCheckBox.Margin = New System.Windows.Forms.Padding(2)
        Me.AcceptCheckBox.Name = "AcceptCheckBox"
        Me.AcceptCheckBox.Size = New System.Drawing.Size(60, 16)
        Me.AcceptCheckBox.TabIndex = 20
        Me.AcceptCheckBox.Text = "不存在"
        Me.AcceptCheckBox.UseVisualStyleBackColor = True
        '
        'QdButton
        '
        Me.QdButton.Location = New System.Drawing.Point(39, 172)
        Me.QdButton.Margin = New System.Windows.Forms.Padding(2)
        Me.QdButton.Name = "QdButton"
        Me.QdButton.Size = New System.Drawing.Size(76, 31)
        Me.QdButton.TabIndex = 14
        Me.QdButton.Text = "确定"
        Me.QdButton.UseVisualStyleBackColor = True
        '
        'XM_help
        '
        Me.XM_help.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.XM_help.Location = New System.Drawing.Point(152, 172)
        Me.XM_help.Margin = New System.Windows.Forms.Padding(2)
        Me.XM_help.Name = "XM_help"
        Me.XM_help.Size = New System.Drawing.Size(76, 31)
        Me.XM_help.TabIndex = 16
        Me.XM_help.Text = "取消"
        Me.XM_help.UseVisualStyleBackColor = True
        '
        'XM_exit
        '
        Me.XM_exit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.XM_exit.Location = New System.Drawing.Point(292, 172)
        Me.XM_exit.Margin = New System.Windows.Forms.Padding(2)
        Me.XM_exit.Name = "XM_exit"
        Me.XM_exit.Size = New System.Drawing.Size(91, 31)
        Me.XM_exit.TabIndex = 15
        Me.XM_exit.Text = "取消"
        Me.XM_exit.UseVisualStyleBackColor = True
        '
        'XM_ZDXing
        '
        Me.XM_ZDXing.AutoSize = True
        Me.XM_ZDXing.Location = New System.Drawing.Point(16, 96)
        Me.XM_ZDXing.Name = "XM_ZDXing"
        Me.XM_ZDXing.Size = New System.Drawing.Size(84, 16)
        Me.XM_ZDXing.TabIndex = 25
        Me.XM_ZDXing.Text = "自动定性"
        Me.XM_ZDXing.UseVisualStyleBackColor = True
        '
        'XinComboBox
        '
        Me.XinComboBox.Enabled = False
        Me.XinComboBox.FormattingEnabled = True
        Me.XinComboBox.Location = New System.Drawing.Point(104, 94)
        Me.XinComboBox.Name = "XinComboBox"
        Me.XinComboBox.Size = New System.Drawing.Size(49, 20)
        Me.XinComboBox.TabIndex = 26
        Me.XinComboBox.Text = ""
        '
        'ZjmCheckBox
        '
        Me.ZjmCheckBox.AutoSize = True
        Me.ZjmCheckBox.Location = New System.Drawing.Point(222, 94)
        Me.ZjmCheckBox.Name = "ZjmCheckBox"
        Me.ZjmCheckBox.Size = New System.Drawing.Size(96, 16)
        Me.ZjmCheckBox.TabIndex = 27
        Me.ZjmCheckBox.Text = "主键列不同"
        Me.ZjmCheckBox.UseVisualStyleBackColor = True
        '
        'ToolboxForm24
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.SJS_Button3
        Me.ClientSize = New System.Drawing.Size(444, 258)
        Me.Controls.Add(Me.TabControl1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ToolboxForm24"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "设置数据库"
        Me.TopMost = True
        CType(Me.SJS_NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
