Partial Class ToolboxForm29
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.AllRowsRadio = New System.Windows.Forms.RadioButton()
        Me.FormatOptionOne = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.SheetComboBox = New System.Windows.Forms.ComboBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.IncludeFormulaCheck = New System.Windows.Forms.CheckBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RangeOptionTwo = New System.Windows.Forms.RadioButton()
        Me.FirstRowRadio = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(126, 210)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(86, 32)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "开始执行"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(254, 210)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(86, 32)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "取消"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(346, 210)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(86, 32)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "帮助"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.AllRowsRadio)
        Me.GroupBox1.Controls.Add(Me.FormatOptionOne)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(425, 42)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'AllRowsRadio
        '
        Me.AllRowsRadio.AutoSize = True
        Me.AllRowsRadio.Location = New System.Drawing.Point(207, 16)
        Me.AllRowsRadio.Name = "FW2"
        Me.AllRowsRadio.Size = New System.Drawing.Size(95, 16)
        Me.AllRowsRadio.TabIndex = 2
        Me.AllRowsRadio.Text = "指定文字:"
        Me.AllRowsRadio.UseVisualStyleBackColor = True
        '
        'FormatOptionOne
        '
        Me.FormatOptionOne.AutoSize = True
        Me.FormatOptionOne.Checked = True
        Me.FormatOptionOne.Location = New System.Drawing.Point(78, 17)
        Me.FormatOptionOne.Name = "FW1"
        Me.FormatOptionOne.Size = New System.Drawing.Size(83, 16)
        Me.FormatOptionOne.TabIndex = 1
        Me.FormatOptionOne.TabStop = True
        Me.FormatOptionOne.Text = "指定长度:"
        Me.FormatOptionOne.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "处理字符："
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.SheetComboBox)
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Controls.Add(Me.IncludeFormulaCheck)
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 48)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(425, 49)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = ResourceLoader.StringResources.GetString(28092)
        '
        'SheetComboBox
        '
        Me.SheetComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SheetComboBox.FormattingEnabled = True
        Me.SheetComboBox.Items.AddRange(New Object() {ResourceLoader.StringResources.GetString(11050), ResourceLoader.StringResources.GetString(11056), ResourceLoader.StringResources.GetString(5222), ResourceLoader.StringResources.GetString(28118), GetStringResource(28124), ResourceLoader.StringResources.GetString(28130), GetStringResource(28136), ResourceLoader.StringResources.GetString(28142), GetStringResource(28148), GetStringResource(28154)})
        Me.SheetComboBox.Location = New System.Drawing.Point(201, 19)
        Me.SheetComboBox.Name = "ComXS"
        Me.SheetComboBox.Size = New System.Drawing.Size(67, 20)
        Me.SheetComboBox.TabIndex = 3
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(101, 21)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(107, 16)
        Me.RadioButton2.TabIndex = 5
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "左起x位"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'IncludeFormulaCheck
        '
        Me.IncludeFormulaCheck.AutoSize = True
        Me.IncludeFormulaCheck.Checked = True
        Me.IncludeFormulaCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.IncludeFormulaCheck.Location = New System.Drawing.Point(305, 22)
        Me.IncludeFormulaCheck.Name = "chkQFW"
        Me.IncludeFormulaCheck.Size = New System.Drawing.Size(108, 16)
        Me.IncludeFormulaCheck.TabIndex = 0
        Me.IncludeFormulaCheck.Text = "包含前面字符"
        Me.IncludeFormulaCheck.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(22, 21)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton1.TabIndex = 4
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "右起x位"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 169)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(419, 12)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "进度信息："
        '
        'Button4
        '
        ButtonStyleWriter.Invoke(Me.Button4, ColorSlots.Invoke(ColorSlots.Getter), ButtonStyleWriter.BackColor)
        Me.Button4.Location = New System.Drawing.Point(7, 210)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(86, 32)
        Me.Button4.TabIndex = 6
        Me.Button4.Text = "全消"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(7, 152)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(425, 10)
        Me.ProgressBar1.TabIndex = 7
        Me.ProgressBar1.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RangeOptionTwo)
        Me.GroupBox3.Controls.Add(Me.FirstRowRadio)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 102)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Size = New System.Drawing.Size(425, 48)
        Me.GroupBox3.TabIndex = 25
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = ResourceLoader.StringResources.GetString(28332)
        '
        'RangeOptionTwo
        '
        Me.RangeOptionTwo.AutoSize = True
        Me.RangeOptionTwo.Checked = True
        CursorWriter.Invoke(Me.RangeOptionTwo, CursorObjectSlots.Invoke(CursorObjectSlots.Default), CursorWriter.Cursor)
        Me.RangeOptionTwo.Location = New System.Drawing.Point(208, 21)
        Me.RangeOptionTwo.Margin = New System.Windows.Forms.Padding(2)
        Me.RangeOptionTwo.Name = "WZ2"
        Me.RangeOptionTwo.Size = New System.Drawing.Size(119, 16)
        Me.RangeOptionTwo.TabIndex = 0
        Me.RangeOptionTwo.TabStop = True
        Me.RangeOptionTwo.Text = "删除汉字"
        Me.RangeOptionTwo.UseVisualStyleBackColor = True
        '
        'FirstRowRadio
        '
        Me.FirstRowRadio.AutoSize = True
        CursorWriter.Invoke(Me.FirstRowRadio, CursorObjectSlots.Invoke(CursorObjectSlots.Default), CursorWriter.Cursor)
        Me.FirstRowRadio.Location = New System.Drawing.Point(20, 21)
        Me.FirstRowRadio.Margin = New System.Windows.Forms.Padding(2)
        Me.FirstRowRadio.Name = "WZ1"
        Me.FirstRowRadio.Size = New System.Drawing.Size(119, 16)
        Me.FirstRowRadio.TabIndex = 0
        Me.FirstRowRadio.Text = "提取汉字"
        Me.FirstRowRadio.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 190)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(257, 12)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = CStr(GetStringResource(28390))
        '
        'ToolboxForm29
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 247)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        CursorWriter.Invoke(Me, CursorObjectSlots.Invoke(CursorObjectSlots.Default), CursorWriter.Cursor)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TYSZ"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "同一区域应用"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
