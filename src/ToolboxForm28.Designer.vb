Partial Class ToolboxForm28
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.SortCheck = New System.Windows.Forms.CheckBox()
        Me.ExcludeSheetsCheck = New System.Windows.Forms.CheckBox()
        Me.ClearFormatCheck = New System.Windows.Forms.CheckBox()
        Me.WorkbookOption = New System.Windows.Forms.RadioButton()
        Me.RangeOption = New System.Windows.Forms.RadioButton()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboYS = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.YearOptionThree = New System.Windows.Forms.RadioButton()
        Me.YearOptionOne = New System.Windows.Forms.RadioButton()
        Me.YearCheck = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton8)
        Me.GroupBox1.Controls.Add(Me.RadioButton7)
        Me.GroupBox1.Controls.Add(Me.RadioButton6)
        Me.GroupBox1.Controls.Add(Me.RadioButton5)
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 111)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(390, 125)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "修复内容"
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(183, 94)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton8.TabIndex = 7
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "其它BUG"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(13, 94)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton7.TabIndex = 6
        Me.RadioButton7.Text = "超连接色"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(183, 67)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(65, 16)
        Me.RadioButton6.TabIndex = 5
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "按钮字体"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(12, 70)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(83, 16)
        Me.RadioButton5.TabIndex = 4
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "丢失空白"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(183, 43)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(83, 16)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.Text = "BUG框"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(11, 45)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(107, 16)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "标题"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(183, 20)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(83, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "警示底色"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(11, 21)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(83, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "丢失控件"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(13, 318)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(102, 32)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "全选检测"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(280, 318)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 32)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "全选修复"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.SortCheck)
        Me.GroupBox2.Controls.Add(Me.ExcludeSheetsCheck)
        Me.GroupBox2.Controls.Add(Me.ClearFormatCheck)
        Me.GroupBox2.Controls.Add(Me.WorkbookOption)
        Me.GroupBox2.Controls.Add(Me.RangeOption)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 243)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(390, 69)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "窗体缩放恢复"
        '
        'SortCheck
        '
        Me.SortCheck.AutoSize = True
        Me.SortCheck.Enabled = False
        Me.SortCheck.Location = New System.Drawing.Point(299, 43)
        Me.SortCheck.Name = "cSJ"
        Me.SortCheck.Size = New System.Drawing.Size(72, 16)
        Me.SortCheck.TabIndex = 0
        Me.SortCheck.Text = "弹出菜单"
        Me.SortCheck.UseVisualStyleBackColor = True
        '
        'ExcludeSheetsCheck
        '
        Me.ExcludeSheetsCheck.AutoSize = True
        Me.ExcludeSheetsCheck.Location = New System.Drawing.Point(83, 20)
        Me.ExcludeSheetsCheck.Name = "chkXS"
        Me.ExcludeSheetsCheck.Size = New System.Drawing.Size(222, 16)
        Me.ExcludeSheetsCheck.TabIndex = 3
        Me.ExcludeSheetsCheck.Text = "修复窗体运行按钮默认为灰色不可用问题"
        Me.ExcludeSheetsCheck.UseVisualStyleBackColor = True
        '
        'ClearFormatCheck
        '
        Me.ClearFormatCheck.AutoSize = True
        Me.ClearFormatCheck.Checked = True
        Me.ClearFormatCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ClearFormatCheck.Enabled = False
        Me.ClearFormatCheck.Location = New System.Drawing.Point(83, 43)
        Me.ClearFormatCheck.Name = "cLWZF"
        Me.ClearFormatCheck.Size = New System.Drawing.Size(210, 16)
        Me.ClearFormatCheck.TabIndex = 2
        Me.ClearFormatCheck.Text = "不要修复启用－禁用ActiveX对象"
        Me.ClearFormatCheck.UseVisualStyleBackColor = True
        '
        'WorkbookOption
        '
        Me.WorkbookOption.AutoSize = True
        Me.WorkbookOption.Location = New System.Drawing.Point(30, 42)
        Me.WorkbookOption.Name = "WB"
        Me.WorkbookOption.Size = New System.Drawing.Size(47, 16)
        Me.WorkbookOption.TabIndex = 1
        Me.WorkbookOption.TabStop = True
        Me.WorkbookOption.Text = "工作表"
        Me.WorkbookOption.UseVisualStyleBackColor = True
        '
        'RangeOption
        '
        Me.RangeOption.AutoSize = True
        Me.RangeOption.Checked = True
        Me.RangeOption.Location = New System.Drawing.Point(30, 20)
        Me.RangeOption.Name = "RQ"
        Me.RangeOption.Size = New System.Drawing.Size(47, 16)
        Me.RangeOption.TabIndex = 0
        Me.RangeOption.TabStop = True
        Me.RangeOption.Text = "标题"
        Me.RangeOption.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3.Location = New System.Drawing.Point(163, 318)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 32)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "帮助"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.ComboYS)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.YearOptionThree)
        Me.GroupBox3.Controls.Add(Me.YearOptionOne)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Location = New System.Drawing.Point(7, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(389, 91)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(233, 12)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "重复否向被保护窗体内发送时会崩溃。"
        '
        'ComboYS
        '
        Me.ComboYS.FormattingEnabled = True
        Me.ComboYS.Items.AddRange(New Object() {"(&6)超连接", "(&7)滚动条", "(&8)运行按钮宽", "(&9)复制保护"})
        Me.ComboYS.Location = New System.Drawing.Point(318, 18)
        Me.ComboYS.Name = "ComboYS"
        Me.ComboYS.Size = New System.Drawing.Size(32, 20)
        Me.ComboYS.TabIndex = 5
        Me.ComboYS.Text = "(&6)超连接"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(256, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "修复超链接"
        '
        'YearOptionThree
        '
        Me.YearOptionThree.AutoSize = True
        Me.YearOptionThree.Location = New System.Drawing.Point(133, 22)
        Me.YearOptionThree.Name = "YS3"
        Me.YearOptionThree.Size = New System.Drawing.Size(95, 16)
        Me.YearOptionThree.TabIndex = 2
        Me.YearOptionThree.Text = "运行按钮宽"
        Me.YearOptionThree.UseVisualStyleBackColor = True
        '
        'YearOptionOne
        '
        Me.YearOptionOne.AutoSize = True
        Me.YearOptionOne.Checked = True
        Me.YearOptionOne.Location = New System.Drawing.Point(10, 22)
        Me.YearOptionOne.Name = "YS1"
        Me.YearOptionOne.Size = New System.Drawing.Size(95, 16)
        Me.YearOptionOne.TabIndex = 1
        Me.YearOptionOne.TabStop = True
        Me.YearOptionOne.Text = "运行按钮宽"
        Me.YearOptionOne.UseVisualStyleBackColor = True
        '
        'YearCheck
        '
        Me.YearCheck.AutoSize = True
        Me.YearCheck.Location = New System.Drawing.Point(19, 3)
        Me.YearCheck.Name = "chkYS"
        Me.YearCheck.Size = New System.Drawing.Size(312, 16)
        Me.YearCheck.TabIndex = 3
        Me.YearCheck.Text = "修复窗体运行按钮默认为灰色不可用问题+运行按钮宽"
        Me.YearCheck.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(359, 12)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "水平线复位"
        '
        'ToolboxForm28
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(401, 355)
        Me.Controls.Add(Me.YearCheck)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TYRQ"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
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
