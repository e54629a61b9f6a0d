Partial Class ConditionFilterForm
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponents()
        Me.筛选 = New System.Windows.Forms.Button()
        Me.排序 = New System.Windows.Forms.Button()
        Me.ButtonHelp = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.searchBox = New System.Windows.Forms.TextBox()
        Me.buttonPZ = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.criteriaGroup1 = New System.Windows.Forms.GroupBox()
        Me.fieldCombo1 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.valueBox1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cCOL1 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.keywordBox = New System.Windows.Forms.NumericUpDown()
        Me.headerCheck = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.删除 = New System.Windows.Forms.Button()
        Me.cUseTJ2 = New System.Windows.Forms.CheckBox()
        Me.criteriaGroup2 = New System.Windows.Forms.GroupBox()
        Me.fieldCombo2 = New System.Windows.Forms.ComboBox()
        Me.valueBox2 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cCOL2 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.comAndOR2 = New System.Windows.Forms.ComboBox()
        Me.cUseTJ3 = New System.Windows.Forms.CheckBox()
        Me.criteriaGroup3 = New System.Windows.Forms.GroupBox()
        Me.fieldCombo3 = New System.Windows.Forms.ComboBox()
        Me.valueBox3 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cCOL3 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.comAndOR3 = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.criteriaGroup1.SuspendLayout()
        CType(Me.keywordBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.criteriaGroup2.SuspendLayout()
        Me.criteriaGroup3.SuspendLayout()
        Me.SuspendLayout()
        '
        '筛选
        '
        Me.筛选.Location = New System.Drawing.Point(11, 398)
        Me.筛选.Name = "筛选"
        Me.筛选.Size = New System.Drawing.Size(88, 32)
        Me.筛选.TabIndex = 0
        Me.筛选.Text = "筛选"
        Me.筛选.UseVisualStyleBackColor = True
        '
        '排序
        '
        Me.排序.Location = New System.Drawing.Point(136, 398)
        Me.排序.Name = "排序"
        Me.排序.Size = New System.Drawing.Size(88, 32)
        Me.排序.TabIndex = 1
        Me.排序.Text = "排序"
        Me.排序.UseVisualStyleBackColor = True
        '
        'ButtonHelp
        '
        Me.ButtonHelp.Location = New System.Drawing.Point(386, 398)
        Me.ButtonHelp.Name = "ButtonHelp"
        Me.ButtonHelp.Size = New System.Drawing.Size(88, 32)
        Me.ButtonHelp.TabIndex = 2
        Me.ButtonHelp.Text = "ButtonHelp|701|"
        Me.ButtonHelp.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(511, 398)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(88, 32)
        Me.ButtonExit.TabIndex = 3
        Me.ButtonExit.Text = "推出"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(1, 307)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(389, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Label1|949|948|"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.searchBox)
        Me.GroupBox1.Controls.Add(Me.buttonPZ)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(606, 95)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ""
        '
        'searchBox
        '
        Me.searchBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.searchBox.Location = New System.Drawing.Point(228, 21)
        Me.searchBox.Margin = New System.Windows.Forms.Padding(2)
        Me.searchBox.Name = "searchBox"
        Me.searchBox.ReadOnly = True
        Me.searchBox.Size = New System.Drawing.Size(115, 21)
        Me.searchBox.TabIndex = 8
        Me.searchBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'buttonPZ
        '
        Me.buttonPZ.Location = New System.Drawing.Point(344, 21)
        Me.buttonPZ.Margin = New System.Windows.Forms.Padding(2)
        Me.buttonPZ.Name = "buttonPZ"
        Me.buttonPZ.Size = New System.Drawing.Size(20, 22)
        Me.buttonPZ.TabIndex = 9
        Me.buttonPZ.Text = "▼"
        Me.buttonPZ.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(221, 12)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Label5|2590|2589|2591|2592|2593|2594|"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(473, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Label4|412|413|"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(437, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Label3|362|363|364|365|366|367|368|369|370|366|371|372|"
        '
        'criteriaGroup1
        '
        Me.criteriaGroup1.Controls.Add(Me.fieldCombo1)
        Me.criteriaGroup1.Controls.Add(Me.Label10)
        Me.criteriaGroup1.Controls.Add(Me.valueBox1)
        Me.criteriaGroup1.Controls.Add(Me.Label6)
        Me.criteriaGroup1.Controls.Add(Me.cCOL1)
        Me.criteriaGroup1.Controls.Add(Me.Label2)
        Me.criteriaGroup1.Location = New System.Drawing.Point(6, 104)
        Me.criteriaGroup1.Name = "criteriaGroup1"
        Me.criteriaGroup1.Size = New System.Drawing.Size(606, 49)
        Me.criteriaGroup1.TabIndex = 9
        Me.criteriaGroup1.TabStop = False
        Me.criteriaGroup1.Text = ""
        '
        'fieldCombo1
        '
        Me.fieldCombo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.fieldCombo1.FormattingEnabled = True
        Me.fieldCombo1.Items.AddRange(New Object() {"大于", "小于", "等于", "不等于", "大于等于", "小于等于", "开头是", "不开头是", "结尾是", "不结尾是"})
        Me.fieldCombo1.Location = New System.Drawing.Point(225, 18)
        Me.fieldCombo1.Name = "fieldCombo1"
        Me.fieldCombo1.Size = New System.Drawing.Size(85, 20)
        Me.fieldCombo1.TabIndex = 38
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(172, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 12)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "Label10|"
        '
        'valueBox1
        '
        Me.valueBox1.BackColor = System.Drawing.Color.White
        Me.valueBox1.Location = New System.Drawing.Point(369, 17)
        Me.valueBox1.Name = "valueBox1"
        Me.valueBox1.Size = New System.Drawing.Size(231, 21)
        Me.valueBox1.TabIndex = 30
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(312, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 12)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Label6|"
        '
        'cCOL1
        '
        Me.cCOL1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cCOL1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cCOL1.FormattingEnabled = True
        Me.cCOL1.Location = New System.Drawing.Point(107, 17)
        Me.cCOL1.MaxDropDownItems = 12
        Me.cCOL1.Name = "cCOL1"
        Me.cCOL1.Size = New System.Drawing.Size(59, 20)
        Me.cCOL1.TabIndex = 28
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 12)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Label2|435|773|462|"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 280)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(179, 12)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Label7|10|"
        '
        'keywordBox
        '
        Me.keywordBox.Location = New System.Drawing.Point(195, 276)
        Me.keywordBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.keywordBox.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.keywordBox.Name = "keywordBox"
        Me.keywordBox.Size = New System.Drawing.Size(46, 21)
        Me.keywordBox.TabIndex = 11
        Me.keywordBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.keywordBox.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'headerCheck
        '
        Me.headerCheck.AutoSize = True
        Me.headerCheck.Checked = True
        Me.headerCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.headerCheck.Location = New System.Drawing.Point(275, 279)
        Me.headerCheck.Name = "headerCheck"
        Me.headerCheck.Size = New System.Drawing.Size(132, 16)
        Me.headerCheck.TabIndex = 12
        Me.headerCheck.Text = "只保留第一条结果"
        Me.headerCheck.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(39, 352)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(389, 12)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "执行"
        '
        '删除
        '
        Me.删除.Location = New System.Drawing.Point(261, 398)
        Me.删除.Name = "删除"
        Me.删除.Size = New System.Drawing.Size(88, 32)
        Me.删除.TabIndex = 14
        Me.删除.Text = "删除"
        Me.删除.UseVisualStyleBackColor = True
        '
        'cUseTJ2
        '
        Me.cUseTJ2.AutoSize = True
        Me.cUseTJ2.Location = New System.Drawing.Point(12, 160)
        Me.cUseTJ2.Name = "cUseTJ2"
        Me.cUseTJ2.Size = New System.Drawing.Size(126, 16)
        Me.cUseTJ2.TabIndex = 15
        Me.cUseTJ2.Text = "启用第二组条件"
        Me.cUseTJ2.UseVisualStyleBackColor = True
        '
        'criteriaGroup2
        '
        Me.criteriaGroup2.Controls.Add(Me.fieldCombo2)
        Me.criteriaGroup2.Controls.Add(Me.valueBox2)
        Me.criteriaGroup2.Controls.Add(Me.Label12)
        Me.criteriaGroup2.Controls.Add(Me.Label11)
        Me.criteriaGroup2.Controls.Add(Me.cCOL2)
        Me.criteriaGroup2.Controls.Add(Me.Label9)
        Me.criteriaGroup2.Controls.Add(Me.comAndOR2)
        Me.criteriaGroup2.Enabled = False
        Me.criteriaGroup2.Location = New System.Drawing.Point(6, 161)
        Me.criteriaGroup2.Name = "criteriaGroup2"
        Me.criteriaGroup2.Size = New System.Drawing.Size(606, 52)
        Me.criteriaGroup2.TabIndex = 16
        Me.criteriaGroup2.TabStop = False
        '
        'fieldCombo2
        '
        Me.fieldCombo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.fieldCombo2.FormattingEnabled = True
        Me.fieldCombo2.Items.AddRange(New Object() {"大于", "小于", "等于", "不等于", "大于等于", "小于等于", "开头是", "不开头是", "结尾是", "不结尾是"})
        Me.fieldCombo2.Location = New System.Drawing.Point(225, 22)
        Me.fieldCombo2.Name = "fieldCombo2"
        Me.fieldCombo2.Size = New System.Drawing.Size(85, 20)
        Me.fieldCombo2.TabIndex = 45
        '
        'valueBox2
        '
        Me.valueBox2.BackColor = System.Drawing.Color.White
        Me.valueBox2.Location = New System.Drawing.Point(369, 20)
        Me.valueBox2.Name = "valueBox2"
        Me.valueBox2.Size = New System.Drawing.Size(231, 21)
        Me.valueBox2.TabIndex = 44
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(312, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 12)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "Label12|43|"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(149, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 12)
        Me.Label11.TabIndex = 42
        Me.Label11.Text = "Label11|805|2981|"
        '
        'cCOL2
        '
        Me.cCOL2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cCOL2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cCOL2.FormattingEnabled = True
        Me.cCOL2.Location = New System.Drawing.Point(93, 22)
        Me.cCOL2.MaxDropDownItems = 12
        Me.cCOL2.Name = "cCOL2"
        Me.cCOL2.Size = New System.Drawing.Size(50, 20)
        Me.cCOL2.TabIndex = 41
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(70, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 12)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "工作簿"
        '
        'comAndOR2
        '
        Me.comAndOR2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comAndOR2.FormattingEnabled = True
        Me.comAndOR2.Items.AddRange(New Object() {"", ""})
        Me.comAndOR2.Location = New System.Drawing.Point(7, 22)
        Me.comAndOR2.Name = "comAndOR2"
        Me.comAndOR2.Size = New System.Drawing.Size(50, 20)
        Me.comAndOR2.TabIndex = 39
        '
        'cUseTJ3
        '
        Me.cUseTJ3.AutoSize = True
        Me.cUseTJ3.Location = New System.Drawing.Point(11, 215)
        Me.cUseTJ3.Name = "cUseTJ3"
        Me.cUseTJ3.Size = New System.Drawing.Size(126, 16)
        Me.cUseTJ3.TabIndex = 17
        Me.cUseTJ3.Text = "启用第三组条件"
        Me.cUseTJ3.UseVisualStyleBackColor = True
        '
        'criteriaGroup3
        '
        Me.criteriaGroup3.Controls.Add(Me.fieldCombo3)
        Me.criteriaGroup3.Controls.Add(Me.valueBox3)
        Me.criteriaGroup3.Controls.Add(Me.Label13)
        Me.criteriaGroup3.Controls.Add(Me.Label14)
        Me.criteriaGroup3.Controls.Add(Me.cCOL3)
        Me.criteriaGroup3.Controls.Add(Me.Label15)
        Me.criteriaGroup3.Controls.Add(Me.comAndOR3)
        Me.criteriaGroup3.Enabled = False
        Me.criteriaGroup3.Location = New System.Drawing.Point(5, 216)
        Me.criteriaGroup3.Name = "criteriaGroup3"
        Me.criteriaGroup3.Size = New System.Drawing.Size(606, 52)
        Me.criteriaGroup3.TabIndex = 18
        Me.criteriaGroup3.TabStop = False
        '
        'fieldCombo3
        '
        Me.fieldCombo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.fieldCombo3.FormattingEnabled = True
        Me.fieldCombo3.Items.AddRange(New Object() {"大于", "小于", "等于", "不等于", "大于等于", "小于等于", "开头是", "不开头是", "结尾是", "不结尾是"})
        Me.fieldCombo3.Location = New System.Drawing.Point(226, 20)
        Me.fieldCombo3.Name = "fieldCombo3"
        Me.fieldCombo3.Size = New System.Drawing.Size(85, 20)
        Me.fieldCombo3.TabIndex = 46
        '
        'valueBox3
        '
        Me.valueBox3.BackColor = System.Drawing.Color.White
        Me.valueBox3.Location = New System.Drawing.Point(369, 20)
        Me.valueBox3.Name = "valueBox3"
        Me.valueBox3.Size = New System.Drawing.Size(231, 21)
        Me.valueBox3.TabIndex = 44
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(312, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 12)
        Me.Label13.TabIndex = 43
        Me.Label13.Text = "Label13|52|"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(149, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 12)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "Label14|148|"
        '
        'cCOL3
        '
        Me.cCOL3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cCOL3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cCOL3.FormattingEnabled = True
        Me.cCOL3.Location = New System.Drawing.Point(93, 22)
        Me.cCOL3.MaxDropDownItems = 12
        Me.cCOL3.Name = "cCOL3"
        Me.cCOL3.Size = New System.Drawing.Size(50, 20)
        Me.cCOL3.TabIndex = 41
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(70, 25)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 12)
        Me.Label15.TabIndex = 40
        Me.Label15.Text = "Label15|"
        '
        'comAndOR3
        '
        Me.comAndOR3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comAndOR3.FormattingEnabled = True
        Me.comAndOR3.Items.AddRange(New Object() {"", ""})
        Me.comAndOR3.Location = New System.Drawing.Point(7, 22)
        Me.comAndOR3.Name = "comAndOR3"
        Me.comAndOR3.Size = New System.Drawing.Size(50, 20)
        Me.comAndOR3.TabIndex = 39
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(39, 374)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(581, 12)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "Label16|581|577|"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(39, 329)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(461, 12)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = "Label17|13|"
        '
        'ConditionFilterForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(617, 438)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cUseTJ3)
        Me.Controls.Add(Me.criteriaGroup3)
        Me.Controls.Add(Me.cUseTJ2)
        Me.Controls.Add(Me.criteriaGroup2)
        Me.Controls.Add(Me.删除)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.headerCheck)
        Me.Controls.Add(Me.keywordBox)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.criteriaGroup1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ButtonHelp)
        Me.Controls.Add(Me.排序)
        Me.Controls.Add(Me.筛选)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConditionFilterForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.criteriaGroup1.ResumeLayout(False)
        Me.criteriaGroup1.PerformLayout()
        CType(Me.keywordBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.criteriaGroup2.ResumeLayout(False)
        Me.criteriaGroup2.PerformLayout()
        Me.criteriaGroup3.ResumeLayout(False)
        Me.criteriaGroup3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
