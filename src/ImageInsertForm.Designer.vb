<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImageInsertForm
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.RadioFold = New System.Windows.Forms.RadioButton
        Me.Radiofiles = New System.Windows.Forms.RadioButton
        Me.ScaleCheckBox = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.FitWidthRadio2 = New System.Windows.Forms.RadioButton
        Me.KeepRatioCheckBox = New System.Windows.Forms.CheckBox
        Me.PatternTextBox = New System.Windows.Forms.TextBox
        Me.FitWidthRadio3 = New System.Windows.Forms.RadioButton
        Me.FitWidthRadio1 = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.DRTP_Option2 = New System.Windows.Forms.RadioButton
        Me.DRTP_Option1 = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.SheetNameTextBox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Button5 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(39, 325)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(82, 32)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "开始"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(158, 325)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(82, 32)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "保存设置"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(304, 325)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(82, 32)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "取消"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.RadioFold)
        Me.GroupBox1.Controls.Add(Me.Radiofiles)
        Me.GroupBox1.Controls.Add(Me.ScaleCheckBox)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(429, 43)
        Me.GroupBox1.TabIndex = 25
        Me.GroupBox1.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(12, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(89, 12)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "处理的目标文件"
        '
        'RadioFold
        '
        Me.RadioFold.AutoSize = True
        Me.RadioFold.Location = New System.Drawing.Point(247, 18)
        Me.RadioFold.Name = "RadioFold"
        Me.RadioFold.Size = New System.Drawing.Size(83, 16)
        Me.RadioFold.TabIndex = 3
        Me.RadioFold.Text = "符合条件的目录名"
        Me.RadioFold.UseVisualStyleBackColor = True
        '
        'Radiofiles
        '
        Me.Radiofiles.AutoSize = True
        Me.Radiofiles.Checked = True
        Me.Radiofiles.Location = New System.Drawing.Point(110, 18)
        Me.Radiofiles.Name = "Radiofiles"
        Me.Radiofiles.Size = New System.Drawing.Size(95, 16)
        Me.Radiofiles.TabIndex = 2
        Me.Radiofiles.TabStop = True
        Me.Radiofiles.Text = "符合条件文件"
        Me.Radiofiles.UseVisualStyleBackColor = True
        '
        'ScaleCheckBox
        '
        Me.ScaleCheckBox.AutoSize = True
        Me.ScaleCheckBox.Enabled = False
        Me.ScaleCheckBox.Location = New System.Drawing.Point(336, 19)
        Me.ScaleCheckBox.Name = "ScaleCheckBox"
        Me.ScaleCheckBox.Size = New System.Drawing.Size(84, 16)
        Me.ScaleCheckBox.TabIndex = 1
        Me.ScaleCheckBox.Text = "保留目录"
        Me.ScaleCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox2.Controls.Add(Me.FitWidthRadio2)
        Me.GroupBox2.Controls.Add(Me.KeepRatioCheckBox)
        Me.GroupBox2.Controls.Add(Me.PatternTextBox)
        Me.GroupBox2.Controls.Add(Me.FitWidthRadio3)
        Me.GroupBox2.Controls.Add(Me.FitWidthRadio1)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 49)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(429, 74)
        Me.GroupBox2.TabIndex = 26
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "处理目标工作表"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(181, 20)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(49, 21)
        Me.NumericUpDown1.TabIndex = 5
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'FitWidthRadio2
        '
        Me.FitWidthRadio2.AutoSize = True
        Me.FitWidthRadio2.Checked = True
        Me.FitWidthRadio2.Location = New System.Drawing.Point(139, 21)
        Me.FitWidthRadio2.Name = "FitWidthRadio2"
        Me.FitWidthRadio2.Size = New System.Drawing.Size(155, 16)
        Me.FitWidthRadio2.TabIndex = 4
        Me.FitWidthRadio2.TabStop = True
        Me.FitWidthRadio2.Text = "指定工作表"
        Me.FitWidthRadio2.UseVisualStyleBackColor = True
        '
        'KeepRatioCheckBox
        '
        Me.KeepRatioCheckBox.AutoSize = True
        Me.KeepRatioCheckBox.Location = New System.Drawing.Point(336, 47)
        Me.KeepRatioCheckBox.Name = "KeepRatioCheckBox"
        Me.KeepRatioCheckBox.Size = New System.Drawing.Size(72, 16)
        Me.KeepRatioCheckBox.TabIndex = 3
        Me.KeepRatioCheckBox.Text = "区分大小写"
        Me.KeepRatioCheckBox.UseVisualStyleBackColor = True
        '
        'PatternTextBox
        '
        Me.PatternTextBox.ForeColor = System.Drawing.Color.Green
        Me.PatternTextBox.Location = New System.Drawing.Point(139, 45)
        Me.PatternTextBox.Name = "PatternTextBox"
        Me.PatternTextBox.Size = New System.Drawing.Size(191, 21)
        Me.PatternTextBox.TabIndex = 2
        '
        'FitWidthRadio3
        '
        Me.FitWidthRadio3.AutoSize = True
        Me.FitWidthRadio3.Location = New System.Drawing.Point(14, 47)
        Me.FitWidthRadio3.Name = "FitWidthRadio3"
        Me.FitWidthRadio3.Size = New System.Drawing.Size(131, 16)
        Me.FitWidthRadio3.TabIndex = 1
        Me.FitWidthRadio3.Text = "指定目标工作表"
        Me.FitWidthRadio3.UseVisualStyleBackColor = True
        '
        'FitWidthRadio1
        '
        Me.FitWidthRadio1.AutoSize = True
        Me.FitWidthRadio1.Location = New System.Drawing.Point(14, 21)
        Me.FitWidthRadio1.Name = "FitWidthRadio1"
        Me.FitWidthRadio1.Size = New System.Drawing.Size(83, 16)
        Me.FitWidthRadio1.TabIndex = 0
        Me.FitWidthRadio1.Text = "处理全部工作表【默认】"
        Me.FitWidthRadio1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.DRTP_Option2)
        Me.GroupBox3.Controls.Add(Me.DRTP_Option1)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox3.Location = New System.Drawing.Point(3, 130)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox3.Size = New System.Drawing.Size(429, 42)
        Me.GroupBox3.TabIndex = 27
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "图片处理方式"
        '
        'DRTP_Option2
        '
        Me.DRTP_Option2.AutoSize = True
        Me.DRTP_Option2.BackColor = System.Drawing.SystemColors.Control
        Me.DRTP_Option2.Checked = True
        Me.DRTP_Option2.Cursor = System.Windows.Forms.Cursors.Default
        Me.DRTP_Option2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DRTP_Option2.Location = New System.Drawing.Point(241, 19)
        Me.DRTP_Option2.Margin = New System.Windows.Forms.Padding(2)
        Me.DRTP_Option2.Name = "DRTP_Option2"
        Me.DRTP_Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DRTP_Option2.Size = New System.Drawing.Size(167, 16)
        Me.DRTP_Option2.TabIndex = 9
        Me.DRTP_Option2.TabStop = True
        Me.DRTP_Option2.Text = "导入到目标表格左下端"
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
        Me.DRTP_Option1.Text = "导入到目标表格左上端"
        Me.DRTP_Option1.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 277)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(413, 12)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "导入图片后，如果图片偏大，则按下面选项处理"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button4)
        Me.GroupBox4.Controls.Add(Me.SheetNameTextBox)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 171)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(294, 45)
        Me.GroupBox4.TabIndex = 29
        Me.GroupBox4.TabStop = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(262, 18)
        Me.Button4.Margin = New System.Windows.Forms.Padding(2)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(20, 22)
        Me.Button4.TabIndex = 5
        Me.Button4.Text = "..."
        Me.Button4.UseVisualStyleBackColor = True
        '
        'SheetNameTextBox
        '
        Me.SheetNameTextBox.ForeColor = System.Drawing.Color.Blue
        Me.SheetNameTextBox.Location = New System.Drawing.Point(212, 18)
        Me.SheetNameTextBox.Name = "SheetNameTextBox"
        Me.SheetNameTextBox.ReadOnly = True
        Me.SheetNameTextBox.Size = New System.Drawing.Size(48, 21)
        Me.SheetNameTextBox.TabIndex = 3
        Me.SheetNameTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(209, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "每个图片后面隔     行"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(3, 257)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(429, 13)
        Me.ProgressBar1.TabIndex = 30
        Me.ProgressBar1.Visible = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(151, 222)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(146, 30)
        Me.Button5.TabIndex = 31
        Me.Button5.Text = "请点这里开始新的功能"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(304, 178)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 74)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 32
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(41, 302)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(252, 12)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "因为列数较宽，会导致显示不完整，请点这里❤"
        '
        'ImageInsertForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(439, 364)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ImageInsertForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "【选项】中的插入图片"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents RadioFold As System.Windows.Forms.RadioButton
    Friend WithEvents Radiofiles As System.Windows.Forms.RadioButton
    Friend WithEvents ScaleCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents KeepRatioCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PatternTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FitWidthRadio3 As System.Windows.Forms.RadioButton
    Friend WithEvents FitWidthRadio1 As System.Windows.Forms.RadioButton
    Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents DRTP_Option2 As System.Windows.Forms.RadioButton
    Public WithEvents DRTP_Option1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SheetNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents FitWidthRadio2 As System.Windows.Forms.RadioButton
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
