Partial Class BankStatementForm
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FirstOptionButton = New System.Windows.Forms.RadioButton()
        Me.RadioOption2 = New System.Windows.Forms.RadioButton()
        Me.RadioOption3 = New System.Windows.Forms.RadioButton()
        Me.FourthOptionButton = New System.Windows.Forms.RadioButton()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.UpDown2 = New System.Windows.Forms.VScrollBar()
        Me.Edit2 = New System.Windows.Forms.TextBox()
        Me.UpDown1 = New System.Windows.Forms.VScrollBar()
        Me.SelectionComboBox = New System.Windows.Forms.ComboBox()
        Me.Edit1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Frame1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'FirstOptionButton
        '
        Me.FirstOptionButton.AutoSize = True
        Me.FirstOptionButton.Location = New System.Drawing.Point(167, 50)
        Me.FirstOptionButton.Margin = New System.Windows.Forms.Padding(2)
        Me.FirstOptionButton.Name = "DT"
        Me.FirstOptionButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstOptionButton.Size = New System.Drawing.Size(137, 16)
        Me.FirstOptionButton.TabIndex = 5
        Me.FirstOptionButton.TabStop = True
        Me.FirstOptionButton.Text = "只有一张表"
        Me.FirstOptionButton.UseVisualStyleBackColor = False
        '
        'RadioOption2
        '
        Me.RadioOption2.AutoSize = True
        Me.RadioOption2.Checked = True
        Me.RadioOption2.Location = New System.Drawing.Point(17, 50)
        Me.RadioOption2.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioOption2.Name = "ZH"
        Me.RadioOption2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioOption2.Size = New System.Drawing.Size(95, 16)
        Me.RadioOption2.TabIndex = 4
        Me.RadioOption2.TabStop = True
        Me.RadioOption2.Text = ""
        Me.RadioOption2.UseVisualStyleBackColor = False
        '
        'RadioOption3
        '
        Me.RadioOption3.AutoSize = True
        Me.RadioOption3.Location = New System.Drawing.Point(17, 23)
        Me.RadioOption3.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioOption3.Name = "GH"
        Me.RadioOption3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioOption3.Size = New System.Drawing.Size(95, 16)
        Me.RadioOption3.TabIndex = 2
        Me.RadioOption3.TabStop = True
        Me.RadioOption3.Text = "各类工作表"
        Me.RadioOption3.UseVisualStyleBackColor = False
        '
        'FourthOptionButton
        '
        Me.FourthOptionButton.AutoSize = True
        Me.FourthOptionButton.Location = New System.Drawing.Point(167, 24)
        Me.FourthOptionButton.Margin = New System.Windows.Forms.Padding(2)
        Me.FourthOptionButton.Name = "JHJB"
        Me.FourthOptionButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FourthOptionButton.Size = New System.Drawing.Size(131, 16)
        Me.FourthOptionButton.TabIndex = 3
        Me.FourthOptionButton.TabStop = True
        Me.FourthOptionButton.Text = "单Sheet"
        Me.FourthOptionButton.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.FirstOptionButton)
        Me.Frame1.Controls.Add(Me.RadioOption2)
        Me.Frame1.Controls.Add(Me.FourthOptionButton)
        Me.Frame1.Controls.Add(Me.RadioOption3)
        Me.Frame1.Location = New System.Drawing.Point(2, 10)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(408, 79)
        Me.Frame1.TabIndex = 19
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "分类设置"
        '
        'UpDown2
        '
        Me.UpDown2.LargeChange = 1
        Me.UpDown2.Location = New System.Drawing.Point(254, 16)
        Me.UpDown2.Maximum = 12
        Me.UpDown2.Minimum = 1
        Me.UpDown2.Name = "UpDown2"
        Me.UpDown2.Size = New System.Drawing.Size(15, 17)
        Me.UpDown2.TabIndex = 12
        Me.UpDown2.TabStop = True
        Me.UpDown2.Value = 1
        '
        'Edit2
        '
        Me.Edit2.AllowDrop = True
        Me.Edit2.Location = New System.Drawing.Point(222, 16)
        Me.Edit2.Margin = New System.Windows.Forms.Padding(2)
        Me.Edit2.MaxLength = 0
        Me.Edit2.Name = "Edit2"
        Me.Edit2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Edit2.Size = New System.Drawing.Size(33, 21)
        Me.Edit2.TabIndex = 11
        Me.Edit2.Text = "0"
        Me.Edit2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UpDown1
        '
        Me.UpDown1.LargeChange = 1
        Me.UpDown1.Location = New System.Drawing.Point(117, 17)
        Me.UpDown1.Maximum = 3000
        Me.UpDown1.Minimum = 2000
        Me.UpDown1.Name = "UpDown1"
        Me.UpDown1.Size = New System.Drawing.Size(15, 17)
        Me.UpDown1.TabIndex = 9
        Me.UpDown1.TabStop = True
        Me.UpDown1.Value = 2011
        '
        'SelectionComboBox
        '
        Me.SelectionComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SelectionComboBox.Items.AddRange(New Object() {""})
        Me.SelectionComboBox.Location = New System.Drawing.Point(6, 15)
        Me.SelectionComboBox.Margin = New System.Windows.Forms.Padding(2)
        Me.SelectionComboBox.Name = "LX"
        Me.SelectionComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SelectionComboBox.Size = New System.Drawing.Size(387, 20)
        Me.SelectionComboBox.TabIndex = 14
        '
        'Edit1
        '
        Me.Edit1.AllowDrop = True
        Me.Edit1.Location = New System.Drawing.Point(77, 17)
        Me.Edit1.Margin = New System.Windows.Forms.Padding(2)
        Me.Edit1.MaxLength = 0
        Me.Edit1.Name = "Edit1"
        Me.Edit1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Edit1.Size = New System.Drawing.Size(39, 21)
        Me.Edit1.TabIndex = 8
        Me.Edit1.Text = "0"
        Me.Edit1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(183, 19)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "分表列"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(39, 21)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "按第几列分类"
        '
        'Command3
        '
        Me.Command3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Command3.Location = New System.Drawing.Point(304, 226)
        Me.Command3.Margin = New System.Windows.Forms.Padding(2)
        Me.Command3.Name = "Command3"
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.Size = New System.Drawing.Size(81, 31)
        Me.Command3.TabIndex = 24
        Me.Command3.Text = "退出"
        Me.Command3.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Command2.Location = New System.Drawing.Point(150, 226)
        Me.Command2.Margin = New System.Windows.Forms.Padding(2)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(103, 31)
        Me.Command2.TabIndex = 23
        Me.Command2.Text = "开始"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.Location = New System.Drawing.Point(16, 226)
        Me.Command1.Margin = New System.Windows.Forms.Padding(2)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(103, 31)
        Me.Command1.TabIndex = 22
        Me.Command1.Text = "定时刷新"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.Controls.Add(Me.SelectionComboBox)
        Me.Frame3.Location = New System.Drawing.Point(4, 138)
        Me.Frame3.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(406, 39)
        Me.Frame3.TabIndex = 21
        Me.Frame3.TabStop = False
        Me.Frame3.Text = ""
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.UpDown2)
        Me.Frame2.Controls.Add(Me.Edit2)
        Me.Frame2.Controls.Add(Me.UpDown1)
        Me.Frame2.Controls.Add(Me.Edit1)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Location = New System.Drawing.Point(4, 93)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(406, 41)
        Me.Frame2.TabIndex = 20
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "填充列的数字格式"
        Me.Frame2.Visible = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(11, 187)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(393, 26)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = ""
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = ""
        '
        'BankStatementForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Command3
        Me.ClientSize = New System.Drawing.Size(415, 263)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Label3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ZHWYDZD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "分类汇总"
        Me.TopMost = True
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
