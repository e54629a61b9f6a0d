Partial Class ToolboxForm25
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.AmountTextBox = New System.Windows.Forms.TextBox
		Me.RadioCombined = New System.Windows.Forms.RadioButton
		Me.RadioTenThousand = New System.Windows.Forms.RadioButton
		Me.ColumnRadio = New System.Windows.Forms.RadioButton
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.RadioSingle = New System.Windows.Forms.RadioButton
		Me.Combo1 = New System.Windows.Forms.ComboBox
		Me.DetailRadio = New System.Windows.Forms.RadioButton
		Me.GroupingRadio = New System.Windows.Forms.RadioButton
		Me.Label2 = New System.Windows.Forms.Label
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.Command1 = New System.Windows.Forms.Button
		Me.Command2 = New System.Windows.Forms.Button
		Me.RadioFormatThree = New System.Windows.Forms.RadioButton
		Me.RadioFormatTwo = New System.Windows.Forms.RadioButton
		Me.FirstFormatRadio = New System.Windows.Forms.RadioButton
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.KeepOpenCheckBox = New System.Windows.Forms.CheckBox
		Me.Button1 = New System.Windows.Forms.Button
		Me.GroupBox3 = New System.Windows.Forms.GroupBox
		Me.RadioButton7 = New System.Windows.Forms.RadioButton
		Me.RadioButton6 = New System.Windows.Forms.RadioButton
		Me.HeaderCheckBox = New System.Windows.Forms.CheckBox
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.StatusLabel = New System.Windows.Forms.Label
		Me.TextBox1 = New System.Windows.Forms.TextBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Frame2.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'AmountTextBox
		'
		Me.AmountTextBox.AcceptsReturn = True
		Me.AmountTextBox.BackColor = System.Drawing.SystemColors.Window
		Me.AmountTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.AmountTextBox.ForeColor = System.Drawing.SystemColors.WindowText
		Me.AmountTextBox.Location = New System.Drawing.Point(99, 66)
		Me.AmountTextBox.Margin = New System.Windows.Forms.Padding(2)
		Me.AmountTextBox.MaxLength = 0
		Me.AmountTextBox.Name = ResourceLoader.StringResources.GetString(550836)
		Me.AmountTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.AmountTextBox.Size = New System.Drawing.Size(92, 21)
		Me.AmountTextBox.TabIndex = 17
		Me.AmountTextBox.Text = ResourceLoader.StringResources.GetString(550846)
		Me.AmountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'RadioCombined
		'
		Me.RadioCombined.AutoSize = True
		Me.RadioCombined.BackColor = System.Drawing.SystemColors.Control
		Me.RadioCombined.Cursor = System.Windows.Forms.Cursors.Default
		Me.RadioCombined.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RadioCombined.Location = New System.Drawing.Point(10, 68)
		Me.RadioCombined.Margin = New System.Windows.Forms.Padding(2)
		Me.RadioCombined.Name = ResourceLoader.StringResources.GetString(550858)
		Me.RadioCombined.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RadioCombined.Size = New System.Drawing.Size(95, 16)
		Me.RadioCombined.TabIndex = 16
		Me.RadioCombined.TabStop = True
		Me.RadioCombined.Text = ResourceLoader.StringResources.GetString(550870)
		Me.RadioCombined.UseVisualStyleBackColor = False
		'
		'RadioTenThousand
		'
		Me.RadioTenThousand.AutoSize = True
		Me.RadioTenThousand.BackColor = System.Drawing.SystemColors.Control
		Me.RadioTenThousand.Checked = True
		Me.RadioTenThousand.Cursor = System.Windows.Forms.Cursors.Default
		Me.RadioTenThousand.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RadioTenThousand.Location = New System.Drawing.Point(10, 45)
		Me.RadioTenThousand.Margin = New System.Windows.Forms.Padding(2)
		Me.RadioTenThousand.Name = ResourceLoader.StringResources.GetString(550886)
		Me.RadioTenThousand.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RadioTenThousand.Size = New System.Drawing.Size(83, 16)
		Me.RadioTenThousand.TabIndex = 8
		Me.RadioTenThousand.TabStop = True
		Me.RadioTenThousand.Text = ResourceLoader.StringResources.GetString(550894)
		Me.RadioTenThousand.UseVisualStyleBackColor = False
		'
		'ColumnRadio
		'
		Me.ColumnRadio.AutoSize = True
		Me.ColumnRadio.BackColor = System.Drawing.SystemColors.Control
		Me.ColumnRadio.Cursor = System.Windows.Forms.Cursors.Default
		Me.ColumnRadio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ColumnRadio.Location = New System.Drawing.Point(10, 22)
		Me.ColumnRadio.Margin = New System.Windows.Forms.Padding(2)
		Me.ColumnRadio.Name = CStr(GetStringResource(422138))
		Me.ColumnRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ColumnRadio.Size = New System.Drawing.Size(83, 16)
		Me.ColumnRadio.TabIndex = 7
		Me.ColumnRadio.TabStop = True
		Me.ColumnRadio.Text = ResourceLoader.StringResources.GetString(550908)
		Me.ColumnRadio.UseVisualStyleBackColor = False
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.AmountTextBox)
		Me.Frame2.Controls.Add(Me.RadioCombined)
		Me.Frame2.Controls.Add(Me.RadioSingle)
		Me.Frame2.Controls.Add(Me.RadioTenThousand)
		Me.Frame2.Controls.Add(Me.ColumnRadio)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(7, 57)
		Me.Frame2.Margin = New System.Windows.Forms.Padding(2)
		Me.Frame2.Name = ResourceLoader.StringResources.GetString(17896)
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(210, 93)
		Me.Frame2.TabIndex = 17
		Me.Frame2.TabStop = False
		Me.Frame2.Text = ResourceLoader.StringResources.GetString(550922)
		'
		'RadioSingle
		'
		Me.RadioSingle.AutoSize = True
		Me.RadioSingle.BackColor = System.Drawing.SystemColors.Control
		Me.RadioSingle.Cursor = System.Windows.Forms.Cursors.Default
		Me.RadioSingle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RadioSingle.Location = New System.Drawing.Point(117, 45)
		Me.RadioSingle.Margin = New System.Windows.Forms.Padding(2)
		Me.RadioSingle.Name = ResourceLoader.StringResources.GetString(550934)
		Me.RadioSingle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RadioSingle.Size = New System.Drawing.Size(83, 16)
		Me.RadioSingle.TabIndex = 8
		Me.RadioSingle.Text = ResourceLoader.StringResources.GetString(550942)
		Me.RadioSingle.UseVisualStyleBackColor = False
		'
		'Combo1
		'
		Me.Combo1.BackColor = System.Drawing.SystemColors.Window
		Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Combo1.Items.AddRange(New Object() {ResourceLoader.StringResources.GetString(161594), ResourceLoader.StringResources.GetString(11050), ResourceLoader.StringResources.GetString(11056), ResourceLoader.StringResources.GetString(5222), GetStringResource(28118), GetStringResource(28124)})
		Me.Combo1.Location = New System.Drawing.Point(97, 64)
		Me.Combo1.Margin = New System.Windows.Forms.Padding(2)
		Me.Combo1.Name = ResourceLoader.StringResources.GetString(410516)
		Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo1.Size = New System.Drawing.Size(56, 20)
		Me.Combo1.TabIndex = 18
		'
		'DetailRadio
		'
		Me.DetailRadio.AutoSize = True
		Me.DetailRadio.BackColor = System.Drawing.SystemColors.Control
		Me.DetailRadio.Cursor = System.Windows.Forms.Cursors.Default
		Me.DetailRadio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DetailRadio.Location = New System.Drawing.Point(9, 22)
		Me.DetailRadio.Margin = New System.Windows.Forms.Padding(2)
		Me.DetailRadio.Name = ResourceLoader.StringResources.GetString(550956)
		Me.DetailRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DetailRadio.Size = New System.Drawing.Size(143, 16)
		Me.DetailRadio.TabIndex = 12
		Me.DetailRadio.TabStop = True
		Me.DetailRadio.Text = ResourceLoader.StringResources.GetString(550964)
		Me.DetailRadio.UseVisualStyleBackColor = False
		'
		'GroupingRadio
		'
		Me.GroupingRadio.AutoSize = True
		Me.GroupingRadio.BackColor = System.Drawing.SystemColors.Control
		Me.GroupingRadio.Checked = True
		Me.GroupingRadio.Cursor = System.Windows.Forms.Cursors.Default
		Me.GroupingRadio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupingRadio.Location = New System.Drawing.Point(9, 44)
		Me.GroupingRadio.Margin = New System.Windows.Forms.Padding(2)
		Me.GroupingRadio.Name = CStr(GetStringResource(550988))
		Me.GroupingRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupingRadio.Size = New System.Drawing.Size(71, 16)
		Me.GroupingRadio.TabIndex = 11
		Me.GroupingRadio.TabStop = True
		Me.GroupingRadio.Text = CStr(GetStringResource(550996))
		Me.GroupingRadio.UseVisualStyleBackColor = False
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(12, 69)
		Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.Label2.Name = CStr(GetStringResource(2496))
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(83, 12)
		Me.Label2.TabIndex = 19
		Me.Label2.Text = ResourceLoader.StringResources.GetString(551008)
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.Combo1)
		Me.Frame3.Controls.Add(Me.DetailRadio)
		Me.Frame3.Controls.Add(Me.GroupingRadio)
		Me.Frame3.Controls.Add(Me.Label2)
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(221, 57)
		Me.Frame3.Margin = New System.Windows.Forms.Padding(2)
		Me.Frame3.Name = ResourceLoader.StringResources.GetString(156642)
		Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(268, 93)
		Me.Frame3.TabIndex = 18
		Me.Frame3.TabStop = False
		Me.Frame3.Text = ResourceLoader.StringResources.GetString(551026)
		'
		'Command1
		'
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(49, 297)
		Me.Command1.Margin = New System.Windows.Forms.Padding(2)
		Me.Command1.Name = CStr(GetStringResource(17876))
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(93, 32)
		Me.Command1.TabIndex = 19
		Me.Command1.Text = ResourceLoader.StringResources.GetString(2770)
		Me.Command1.UseVisualStyleBackColor = False
		'
		'Command2
		'
		Me.Command2.BackColor = System.Drawing.SystemColors.Control
		Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command2.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command2.Location = New System.Drawing.Point(373, 297)
		Me.Command2.Margin = New System.Windows.Forms.Padding(2)
		Me.Command2.Name = CStr(GetStringResource(17856))
		Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command2.Size = New System.Drawing.Size(93, 32)
		Me.Command2.TabIndex = 20
		Me.Command2.Text = CStr(GetStringResource(2838))
		Me.Command2.UseVisualStyleBackColor = False
		'
		'RadioFormatThree
		'
		Me.RadioFormatThree.AutoSize = True
		Me.RadioFormatThree.BackColor = System.Drawing.SystemColors.Control
		Me.RadioFormatThree.Cursor = System.Windows.Forms.Cursors.Default
		Me.RadioFormatThree.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RadioFormatThree.Location = New System.Drawing.Point(313, 18)
		Me.RadioFormatThree.Margin = New System.Windows.Forms.Padding(2)
		Me.RadioFormatThree.Name = ResourceLoader.StringResources.GetString(17926)
		Me.RadioFormatThree.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RadioFormatThree.Size = New System.Drawing.Size(131, 16)
		Me.RadioFormatThree.TabIndex = 4
		Me.RadioFormatThree.TabStop = True
		Me.RadioFormatThree.Text = ResourceLoader.StringResources.GetString(90910)
		Me.RadioFormatThree.UseVisualStyleBackColor = False
		'
		'RadioFormatTwo
		'
		Me.RadioFormatTwo.AutoSize = True
		Me.RadioFormatTwo.BackColor = System.Drawing.SystemColors.Control
		Me.RadioFormatTwo.Checked = True
		Me.RadioFormatTwo.Cursor = System.Windows.Forms.Cursors.Default
		Me.RadioFormatTwo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RadioFormatTwo.Location = New System.Drawing.Point(154, 18)
		Me.RadioFormatTwo.Margin = New System.Windows.Forms.Padding(2)
		Me.RadioFormatTwo.Name = ResourceLoader.StringResources.GetString(17962)
		Me.RadioFormatTwo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RadioFormatTwo.Size = New System.Drawing.Size(83, 16)
		Me.RadioFormatTwo.TabIndex = 3
		Me.RadioFormatTwo.TabStop = True
		Me.RadioFormatTwo.Text = ResourceLoader.StringResources.GetString(17972)
		Me.RadioFormatTwo.UseVisualStyleBackColor = False
		'
		'FirstFormatRadio
		'
		Me.FirstFormatRadio.AutoSize = True
		Me.FirstFormatRadio.BackColor = System.Drawing.SystemColors.Control
		Me.FirstFormatRadio.Cursor = System.Windows.Forms.Cursors.Default
		Me.FirstFormatRadio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FirstFormatRadio.Location = New System.Drawing.Point(15, 18)
		Me.FirstFormatRadio.Margin = New System.Windows.Forms.Padding(2)
		Me.FirstFormatRadio.Name = ResourceLoader.StringResources.GetString(17986)
		Me.FirstFormatRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FirstFormatRadio.Size = New System.Drawing.Size(71, 16)
		Me.FirstFormatRadio.TabIndex = 2
		Me.FirstFormatRadio.TabStop = True
		Me.FirstFormatRadio.Text = ResourceLoader.StringResources.GetString(271652)
		Me.FirstFormatRadio.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.FirstFormatRadio)
		Me.Frame1.Controls.Add(Me.RadioFormatTwo)
		Me.Frame1.Controls.Add(Me.RadioFormatThree)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(5, 7)
		Me.Frame1.Margin = New System.Windows.Forms.Padding(2)
		Me.Frame1.Name = ResourceLoader.StringResources.GetString(44254)
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(484, 44)
		Me.Frame1.TabIndex = 16
		Me.Frame1.TabStop = False
		Me.Frame1.Text = ResourceLoader.StringResources.GetString(28078)
		'
		'KeepOpenCheckBox
		'
		Me.KeepOpenCheckBox.AutoSize = True
		Me.KeepOpenCheckBox.Cursor = System.Windows.Forms.Cursors.Default
		Me.KeepOpenCheckBox.Location = New System.Drawing.Point(17, 275)
		Me.KeepOpenCheckBox.Margin = New System.Windows.Forms.Padding(2)
		Me.KeepOpenCheckBox.Name = CStr(GetStringResource(551038))
		Me.KeepOpenCheckBox.Size = New System.Drawing.Size(168, 16)
		Me.KeepOpenCheckBox.TabIndex = 21
		Me.KeepOpenCheckBox.Text = ResourceLoader.StringResources.GetString(551052)
		Me.KeepOpenCheckBox.UseVisualStyleBackColor = True
		'
		'Button1
		'
		Me.Button1.BackColor = System.Drawing.SystemColors.Control
		Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button1.Location = New System.Drawing.Point(230, 297)
		Me.Button1.Margin = New System.Windows.Forms.Padding(2)
		Me.Button1.Name = ResourceLoader.StringResources.GetString(2752)
		Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button1.Size = New System.Drawing.Size(93, 32)
		Me.Button1.TabIndex = 22
		Me.Button1.Text = CStr(GetStringResource(2804))
		Me.Button1.UseVisualStyleBackColor = False
		'
		'GroupBox3
		'
		Me.GroupBox3.Controls.Add(Me.RadioButton7)
		Me.GroupBox3.Controls.Add(Me.RadioButton6)
		Me.GroupBox3.Location = New System.Drawing.Point(7, 154)
		Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2)
		Me.GroupBox3.Name = ResourceLoader.StringResources.GetString(2854)
		Me.GroupBox3.Padding = New System.Windows.Forms.Padding(2)
		Me.GroupBox3.Size = New System.Drawing.Size(482, 42)
		Me.GroupBox3.TabIndex = 23
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = ResourceLoader.StringResources.GetString(551080)
		'
		'RadioButton7
		'
		Me.RadioButton7.AutoSize = True
		Me.RadioButton7.Cursor = System.Windows.Forms.Cursors.Default
		Me.RadioButton7.Location = New System.Drawing.Point(223, 18)
		Me.RadioButton7.Margin = New System.Windows.Forms.Padding(2)
		Me.RadioButton7.Name = ResourceLoader.StringResources.GetString(46540)
		Me.RadioButton7.Size = New System.Drawing.Size(119, 16)
		Me.RadioButton7.TabIndex = 0
		Me.RadioButton7.Text = ResourceLoader.StringResources.GetString(28350)
		Me.RadioButton7.UseVisualStyleBackColor = True
		'
		'RadioButton6
		'
		Me.RadioButton6.AutoSize = True
		Me.RadioButton6.Checked = True
		Me.RadioButton6.Cursor = System.Windows.Forms.Cursors.Default
		Me.RadioButton6.Location = New System.Drawing.Point(13, 18)
		Me.RadioButton6.Margin = New System.Windows.Forms.Padding(2)
		Me.RadioButton6.Name = ResourceLoader.StringResources.GetString(46568)
		Me.RadioButton6.Size = New System.Drawing.Size(119, 16)
		Me.RadioButton6.TabIndex = 0
		Me.RadioButton6.TabStop = True
		Me.RadioButton6.Text = ResourceLoader.StringResources.GetString(28370)
		Me.RadioButton6.UseVisualStyleBackColor = True
		'
		'HeaderCheckBox
		'
		Me.HeaderCheckBox.AutoSize = True
		Me.HeaderCheckBox.Checked = True
		Me.HeaderCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
		Me.HeaderCheckBox.Cursor = System.Windows.Forms.Cursors.Default
		Me.HeaderCheckBox.Location = New System.Drawing.Point(230, 275)
		Me.HeaderCheckBox.Margin = New System.Windows.Forms.Padding(2)
		Me.HeaderCheckBox.Name = ResourceLoader.StringResources.GetString(551120)
		Me.HeaderCheckBox.Size = New System.Drawing.Size(132, 16)
		Me.HeaderCheckBox.TabIndex = 24
		Me.HeaderCheckBox.Text = ResourceLoader.StringResources.GetString(325874)
		Me.HeaderCheckBox.UseVisualStyleBackColor = True
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.StatusLabel)
		Me.GroupBox1.Controls.Add(Me.TextBox1)
		Me.GroupBox1.Controls.Add(Me.Label6)
		Me.GroupBox1.Controls.Add(Me.Label3)
		Me.GroupBox1.Controls.Add(Me.Label4)
		Me.GroupBox1.Location = New System.Drawing.Point(7, 201)
		Me.GroupBox1.Name = CStr(GetStringResource(2296))
		Me.GroupBox1.Size = New System.Drawing.Size(482, 66)
		Me.GroupBox1.TabIndex = 25
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = CStr(GetStringResource(46118))
		'
		'StatusLabel
		'
		Me.StatusLabel.AutoSize = True
		Me.StatusLabel.Location = New System.Drawing.Point(261, 21)
		Me.StatusLabel.Name = CStr(GetStringResource(283250))
		Me.StatusLabel.Size = New System.Drawing.Size(41, 12)
		Me.StatusLabel.TabIndex = 3
		Me.StatusLabel.Text = ResourceLoader.StringResources.GetString(551138)
		'
		'TextBox1
		'
		Me.TextBox1.BackColor = System.Drawing.Color.White
		Me.TextBox1.Location = New System.Drawing.Point(50, 17)
		Me.TextBox1.Name = ResourceLoader.StringResources.GetString(17340)
		Me.TextBox1.Size = New System.Drawing.Size(149, 21)
		Me.TextBox1.TabIndex = 5
		Me.TextBox1.Text = ResourceLoader.StringResources.GetString(551154)
		Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.Location = New System.Drawing.Point(210, 22)
		Me.Label6.Name = CStr(GetStringResource(2570))
		Me.Label6.Size = New System.Drawing.Size(47, 12)
		Me.Label6.TabIndex = 6
		Me.Label6.Text = ResourceLoader.StringResources.GetString(551182)
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(65, 48)
		Me.Label3.Name = ResourceLoader.StringResources.GetString(2462)
		Me.Label3.Size = New System.Drawing.Size(209, 12)
		Me.Label3.TabIndex = 2
		Me.Label3.Text = ResourceLoader.StringResources.GetString(46304)
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Location = New System.Drawing.Point(7, 20)
		Me.Label4.Name = CStr(GetStringResource(2698))
		Me.Label4.Size = New System.Drawing.Size(47, 12)
		Me.Label4.TabIndex = 0
		Me.Label4.Text = CStr(GetStringResource(551194))
		'
		'ToolboxForm25
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.Command2
		Me.ClientSize = New System.Drawing.Size(493, 332)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.HeaderCheckBox)
		Me.Controls.Add(Me.GroupBox3)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.KeepOpenCheckBox)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Command2)
		Me.Controls.Add(Me.Command1)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.Frame2)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = ResourceLoader.StringResources.GetString(551206)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = CStr(GetStringResource(551218))
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.GroupBox3.ResumeLayout(False)
		Me.GroupBox3.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
