<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PLpicComment
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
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
        Me.chk_PLnotClosing = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkOnlySX = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Compress = New System.Windows.Forms.CheckBox()
        Me.LockZHB = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkYCTJ = New System.Windows.Forms.CheckBox()
        Me.FW3 = New System.Windows.Forms.RadioButton()
        Me.FW2 = New System.Windows.Forms.RadioButton()
        Me.FW1 = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'chk_PLnotClosing
        '
        Me.chk_PLnotClosing.AutoSize = True
        Me.chk_PLnotClosing.Location = New System.Drawing.Point(505, 160)
        Me.chk_PLnotClosing.Name = "chk_PLnotClosing"
        Me.chk_PLnotClosing.Size = New System.Drawing.Size(240, 16)
        Me.chk_PLnotClosing.TabIndex = 63
        Me.chk_PLnotClosing.Text = "完成插入后不关闭窗体(可多次运行)"
        Me.chk_PLnotClosing.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown2)
        Me.GroupBox1.Controls.Add(Me.chkOnlySX)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Compress)
        Me.GroupBox1.Controls.Add(Me.LockZHB)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 88)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(480, 129)
        Me.GroupBox1.TabIndex = 62
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "批量插入图片参数"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(318, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "宽度"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(245, 22)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(67, 21)
        Me.NumericUpDown2.TabIndex = 4
        Me.NumericUpDown2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown2.Value = New Decimal(New Integer() {240, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(220, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "缩小"
        '
        'chkOnlySX
        '
        Me.chkOnlySX.AutoSize = True
        Me.chkOnlySX.Checked = True
        Me.chkOnlySX.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOnlySX.Location = New System.Drawing.Point(16, 55)
        Me.chkOnlySX.Name = "chkOnlySX"
        Me.chkOnlySX.Size = New System.Drawing.Size(414, 16)
        Me.chkOnlySX.TabIndex = 68
        Me.chkOnlySX.Text = "只压缩缩小(选择整个工作表、完成对工作表所有单元格内的图片进行压缩)"
        Me.chkOnlySX.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(18, 106)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(389, 12)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "【压缩】及【锁定】为选定区域插入时、尺寸过小或被锁定时的辅助功能。"
        '
        'Compress
        '
        Me.Compress.AutoSize = True
        Me.Compress.Location = New System.Drawing.Point(17, 79)
        Me.Compress.Name = "Compress"
        Me.Compress.Size = New System.Drawing.Size(204, 16)
        Me.Compress.TabIndex = 7
        Me.Compress.Text = "调整至10KB以内(适合1024*720) "
        Me.Compress.UseVisualStyleBackColor = True
        '
        'LockZHB
        '
        Me.LockZHB.AutoSize = True
        Me.LockZHB.Checked = True
        Me.LockZHB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LockZHB.Location = New System.Drawing.Point(227, 77)
        Me.LockZHB.Name = "LockZHB"
        Me.LockZHB.Size = New System.Drawing.Size(108, 16)
        Me.LockZHB.TabIndex = 6
        Me.LockZHB.Text = "锁定待插区域"
        Me.LockZHB.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(110, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "宽度"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(37, 22)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(67, 21)
        Me.NumericUpDown1.TabIndex = 1
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown1.Value = New Decimal(New Integer() {320, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "缩小"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(196, 249)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(75, 32)
        Me.Button1.TabIndex = 61
        Me.Button1.Text = "已完成"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(362, 249)
        Me.Command2.Margin = New System.Windows.Forms.Padding(2)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(75, 32)
        Me.Command2.TabIndex = 60
        Me.Command2.Text = "帮助"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(16, 249)
        Me.Command1.Margin = New System.Windows.Forms.Padding(2)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(82, 32)
        Me.Command1.TabIndex = 59
        Me.Command1.Text = "打印"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.chkYCTJ)
        Me.Frame2.Controls.Add(Me.FW3)
        Me.Frame2.Controls.Add(Me.FW2)
        Me.Frame2.Controls.Add(Me.FW1)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(4, 11)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(480, 72)
        Me.Frame2.TabIndex = 58
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "选择引用区域(选定区域插入时,请选定需插入图片的起始单元格)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(247, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(221, 12)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "以上所有参数仅限于JPEG和PNG格式的图片"
        '
        'chkYCTJ
        '
        Me.chkYCTJ.AutoSize = True
        Me.chkYCTJ.Location = New System.Drawing.Point(31, 46)
        Me.chkYCTJ.Name = "chkYCTJ"
        Me.chkYCTJ.Size = New System.Drawing.Size(216, 16)
        Me.chkYCTJ.TabIndex = 8
        Me.chkYCTJ.Text = "超大图片切割(插入大图后用此功能)"
        Me.chkYCTJ.UseVisualStyleBackColor = True
        '
        'FW3
        '
        Me.FW3.AutoSize = True
        Me.FW3.BackColor = System.Drawing.SystemColors.Control
        Me.FW3.Cursor = System.Windows.Forms.Cursors.Default
        Me.FW3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FW3.Location = New System.Drawing.Point(218, 23)
        Me.FW3.Margin = New System.Windows.Forms.Padding(2)
        Me.FW3.Name = "FW3"
        Me.FW3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FW3.Size = New System.Drawing.Size(155, 16)
        Me.FW3.TabIndex = 7
        Me.FW3.Text = "插入当前选定区域图片"
        Me.FW3.UseVisualStyleBackColor = False
        '
        'FW2
        '
        Me.FW2.AutoSize = True
        Me.FW2.BackColor = System.Drawing.SystemColors.Control
        Me.FW2.Cursor = System.Windows.Forms.Cursors.Default
        Me.FW2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FW2.Location = New System.Drawing.Point(108, 23)
        Me.FW2.Margin = New System.Windows.Forms.Padding(2)
        Me.FW2.Name = "FW2"
        Me.FW2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FW2.Size = New System.Drawing.Size(83, 16)
        Me.FW2.TabIndex = 6
        Me.FW2.Text = "插入当前表"
        Me.FW2.UseVisualStyleBackColor = False
        '
        'FW1
        '
        Me.FW1.AutoSize = True
        Me.FW1.BackColor = System.Drawing.SystemColors.Control
        Me.FW1.Checked = True
        Me.FW1.Cursor = System.Windows.Forms.Cursors.Default
        Me.FW1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FW1.Location = New System.Drawing.Point(13, 23)
        Me.FW1.Margin = New System.Windows.Forms.Padding(2)
        Me.FW1.Name = "FW1"
        Me.FW1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FW1.Size = New System.Drawing.Size(71, 16)
        Me.FW1.TabIndex = 5
        Me.FW1.TabStop = True
        Me.FW1.Text = "插入全部"
        Me.FW1.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 228)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 12)
        Me.Label5.TabIndex = 65
        Me.Label5.Text = "警告："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(43, 228)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(353, 12)
        Me.Label6.TabIndex = 66
        Me.Label6.Text = "图片过多或图片过大会导致电脑速度变慢。使用此功能会导致撤销功能不能使用。"
        '
        'PLpicComment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(488, 287)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.chk_PLnotClosing)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Frame2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "PLpicComment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "批量插入图片到批注"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chk_PLnotClosing As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Public WithEvents Button1 As System.Windows.Forms.Button
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents FW3 As System.Windows.Forms.RadioButton
	Public WithEvents FW2 As System.Windows.Forms.RadioButton
	Public WithEvents FW1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Compress As System.Windows.Forms.CheckBox
    Friend WithEvents LockZHB As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkYCTJ As System.Windows.Forms.CheckBox
    Friend WithEvents chkOnlySX As System.Windows.Forms.CheckBox
End Class
