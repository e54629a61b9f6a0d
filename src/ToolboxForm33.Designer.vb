Partial Class ToolboxForm33
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ToolboxForm33))
        Me.PL_SCstytle = New System.Windows.Forms.CheckBox()
        Me.PL_GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioFold = New System.Windows.Forms.RadioButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ZC_ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ZC_BKJ = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ZC_SCstytle = New System.Windows.Forms.CheckBox()
        Me.ZH_DelAllPic = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ZC_tGZB = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ZC_ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.PL_GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PL_ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.PL_ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.PL_DelAllPic = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Radiofiles = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Czml = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PL_GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.PL_GroupBox2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'PL_SCstytle
        '
        Me.PL_SCstytle.AutoSize = True
        Me.PL_SCstytle.Checked = True
        Me.PL_SCstytle.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PL_SCstytle.FlatAppearance.BorderSize = 0
        Me.PL_SCstytle.Location = New System.Drawing.Point(221, 25)
        Me.PL_SCstytle.Name = "PL_SCstytle"
        Me.PL_SCstytle.Size = New System.Drawing.Size(108, 16)
        Me.PL_SCstytle.TabIndex = 37
        Me.PL_SCstytle.Text = "上价方案样式"
        Me.PL_SCstytle.UseVisualStyleBackColor = False
        '
        'PL_GroupBox1
        '
        Me.PL_GroupBox1.Controls.Add(Me.RadioFold)
        Me.PL_GroupBox1.Location = New System.Drawing.Point(10, 8)
        Me.PL_GroupBox1.Name = "PL_GroupBox1"
        Me.PL_GroupBox1.Size = New System.Drawing.Size(368, 43)
        Me.PL_GroupBox1.TabIndex = 0
        Me.PL_GroupBox1.TabStop = False
        Me.PL_GroupBox1.Text = "处理对象"
        '
        'RadioFold
        '
        Me.RadioFold.Checked = True
        Me.RadioFold.Location = New System.Drawing.Point(4, 29)
        Me.RadioFold.Name = "RadioFold"
        Me.RadioFold.Size = New System.Drawing.Size(106, 12)
        Me.RadioFold.TabIndex = 3
        Me.RadioFold.TabStop = True
        Me.RadioFold.Text = "遍历子文件夹中的文件"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(4, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(394, 178)
        Me.TabControl1.TabIndex = 7
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ZC_ProgressBar1)
        Me.TabPage1.Controls.Add(Me.ZC_BKJ)
        Me.TabPage1.Controls.Add(Me.ZH_DelAllPic)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.ZC_tGZB)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(0, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(386, 145)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "正常处理"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ZC_ProgressBar1
        '
        Me.ZC_ProgressBar1.Location = New System.Drawing.Point(9, 96)
        Me.ZC_ProgressBar1.Name = "ZC_ProgressBar1"
        Me.ZC_ProgressBar1.Size = New System.Drawing.Size(367, 10)
        Me.ZC_ProgressBar1.TabIndex = 26
        '
        'ZC_BKJ
        '
        Me.ZC_BKJ.AutoSize = True
        Me.ZC_BKJ.Checked = True
        Me.ZC_BKJ.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ZC_BKJ.FlatAppearance.BorderSize = 0
        Me.ZC_BKJ.Location = New System.Drawing.Point(191, 29)
        Me.ZC_BKJ.Name = "ZC_BKJ"
        Me.ZC_BKJ.Size = New System.Drawing.Size(84, 16)
        Me.ZC_BKJ.TabIndex = 27
        Me.ZC_BKJ.Text = "保留价格"
        Me.ZC_BKJ.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ZC_SCstytle)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(369, 80)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "其他设置"
        '
        'ZC_SCstytle
        '
        Me.ZC_SCstytle.AutoSize = True
        Me.ZC_SCstytle.Checked = True
        Me.ZC_SCstytle.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ZC_SCstytle.FlatAppearance.BorderSize = 0
        Me.ZC_SCstytle.Location = New System.Drawing.Point(17, 20)
        Me.ZC_SCstytle.Name = "ZC_SCstytle"
        Me.ZC_SCstytle.Size = New System.Drawing.Size(108, 16)
        Me.ZC_SCstytle.TabIndex = 23
        Me.ZC_SCstytle.Text = "随机样式处理"
        Me.ZC_SCstytle.UseVisualStyleBackColor = False
        '
        'ZH_DelAllPic
        '
        Me.ZH_DelAllPic.AutoSize = True
        Me.ZH_DelAllPic.FlatAppearance.BorderSize = 0
        Me.ZH_DelAllPic.Location = New System.Drawing.Point(18, 25)
        Me.ZH_DelAllPic.Name = "ZH_DelAllPic"
        Me.ZH_DelAllPic.Size = New System.Drawing.Size(120, 16)
        Me.ZH_DelAllPic.TabIndex = 25
        Me.ZH_DelAllPic.Text = "删除文件所有配图"
        Me.ZH_DelAllPic.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(200, 12)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "*此功能需要同时上完报价,不影响原始文件"
        '
        'ZC_tGZB
        '
        Me.ZC_tGZB.AutoSize = True
        Me.ZC_tGZB.FlatAppearance.BorderSize = 0
        Me.ZC_tGZB.Location = New System.Drawing.Point(18, 51)
        Me.ZC_tGZB.Name = "ZC_tGZB"
        Me.ZC_tGZB.Size = New System.Drawing.Size(108, 16)
        Me.ZC_tGZB.TabIndex = 20
        Me.ZC_tGZB.Text = "提高专辑管理费"
        Me.ZC_tGZB.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ZC_ProgressBar2)
        Me.TabPage2.Controls.Add(Me.PL_GroupBox2)
        Me.TabPage2.Controls.Add(Me.PL_GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(0, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(386, 145)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "批量处理"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ZC_ProgressBar2
        '
        Me.ZC_ProgressBar2.Location = New System.Drawing.Point(10, 108)
        Me.ZC_ProgressBar2.Name = "ZC_ProgressBar2"
        Me.ZC_ProgressBar2.Size = New System.Drawing.Size(369, 10)
        Me.ZC_ProgressBar2.TabIndex = 26
        '
        'PL_GroupBox2
        '
        Me.PL_GroupBox2.Controls.Add(Me.PL_SCstytle)
        Me.PL_GroupBox2.Controls.Add(Me.PL_ProgressBar2)
        Me.PL_GroupBox2.Controls.Add(Me.PL_ProgressBar1)
        Me.PL_GroupBox2.Controls.Add(Me.PL_DelAllPic)
        Me.PL_GroupBox2.Location = New System.Drawing.Point(9, 62)
        Me.PL_GroupBox2.Name = "PL_GroupBox2"
        Me.PL_GroupBox2.Size = New System.Drawing.Size(369, 80)
        Me.PL_GroupBox2.TabIndex = 1
        Me.PL_GroupBox2.TabStop = False
        Me.PL_GroupBox2.Text = "多功能处理"
        '
        'PL_ProgressBar2
        '
        Me.PL_ProgressBar2.Location = New System.Drawing.Point(10, 28)
        Me.PL_ProgressBar2.Name = "PL_ProgressBar2"
        Me.PL_ProgressBar2.Size = New System.Drawing.Size(369, 10)
        Me.PL_ProgressBar2.TabIndex = 26
        '
        'PL_ProgressBar1
        '
        Me.PL_ProgressBar1.Location = New System.Drawing.Point(10, 18)
        Me.PL_ProgressBar1.Name = "PL_ProgressBar1"
        Me.PL_ProgressBar1.Size = New System.Drawing.Size(367, 10)
        Me.PL_ProgressBar1.TabIndex = 26
        '
        'PL_DelAllPic
        '
        Me.PL_DelAllPic.AutoSize = True
        Me.PL_DelAllPic.Checked = True
        Me.PL_DelAllPic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PL_DelAllPic.FlatAppearance.BorderSize = 0
        Me.PL_DelAllPic.Location = New System.Drawing.Point(18, 25)
        Me.PL_DelAllPic.Name = "PL_DelAllPic"
        Me.PL_DelAllPic.Size = New System.Drawing.Size(120, 16)
        Me.PL_DelAllPic.TabIndex = 25
        Me.PL_DelAllPic.Text = "删除文件所有配图"
        Me.PL_DelAllPic.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Radiofiles)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.TabPage3.Controls.Add(Me.Czml)
        Me.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Location = New System.Drawing.Point(0, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(386, 145)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "处理文件"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Radiofiles
        '
        Me.Radiofiles.Checked = True
        Me.Radiofiles.Enabled = False
        Me.Radiofiles.Location = New System.Drawing.Point(4, 29)
        Me.Radiofiles.Name = "Radiofiles"
        Me.Radiofiles.Size = New System.Drawing.Size(106, 12)
        Me.Radiofiles.TabIndex = 4
        Me.Radiofiles.TabStop = True
        Me.Radiofiles.Text = "遍历子文件夹中的文件"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(14, 125)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(354, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "*重复处理只会提高一倍专辑资管费,不论其中包含多少可变样式"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(167, 209)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(84, 28)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "上价"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(27, 209)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(84, 28)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "分割"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(295, 209)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(83, 28)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "处理"
        '
        'Czml
        '
        Me.Czml.AutoSize = True
        Me.Czml.Checked = True
        Me.Czml.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Czml.Enabled = False
        Me.Czml.Location = New System.Drawing.Point(9, 118)
        Me.Czml.Name = "Czml"
        Me.Czml.Size = New System.Drawing.Size(365, 16)
        Me.Czml.TabIndex = 2
        Me.Czml.Text = "处理后删除原文件(此功能需要先上完报价,不支持有多个可变文件夹时分割)"
        Me.Czml.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(41, 188)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(306, 12)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "上价时无法生成配图，下载配图后使用(上传时文件不带标签)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(377, 72)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'ToolboxForm33
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(398, 246)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "ToolboxForm33"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "五度价分加强版"
        Me.PL_GroupBox1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.PL_GroupBox2.ResumeLayout(False)
        Me.PL_GroupBox2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PL_SCstytle As System.Windows.Forms.CheckBox
    Friend WithEvents PL_GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioFold As System.Windows.Forms.RadioButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ZC_SCstytle As System.Windows.Forms.CheckBox
    Friend WithEvents ZC_BKJ As System.Windows.Forms.CheckBox
    Friend WithEvents ZC_ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ZH_DelAllPic As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ZC_tGZB As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents PL_GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PL_DelAllPic As System.Windows.Forms.CheckBox
    Friend WithEvents ZC_ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents PL_ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents PL_ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Radiofiles As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Czml As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
