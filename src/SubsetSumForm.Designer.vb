<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SubsetSumForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
Me.Label1 = New System.Windows.Forms.Label()
Me.TargetTextBox = New System.Windows.Forms.TextBox()
Me.Label2 = New System.Windows.Forms.Label()
Me.ResultTextBox = New System.Windows.Forms.TextBox()
Me.VScroll1 = New System.Windows.Forms.VScrollBar()
Me.Check1 = New System.Windows.Forms.CheckBox()
Me.Check2 = New System.Windows.Forms.CheckBox()
Me.Command1 = New System.Windows.Forms.Button()
Me.Command2 = New System.Windows.Forms.Button()
Me.RunButton = New System.Windows.Forms.Button()
Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
Me.Label3 = New System.Windows.Forms.Label()
Me.SummaryCheck = New System.Windows.Forms.CheckBox()
Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
Me.GroupBox1 = New System.Windows.Forms.GroupBox()
Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
Me.RadioButton2 = New System.Windows.Forms.RadioButton()
Me.RadioButton1 = New System.Windows.Forms.RadioButton()
Me.Label4 = New System.Windows.Forms.Label()
Me.GroupBox2 = New System.Windows.Forms.GroupBox()
Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
Me.RadioButton3 = New System.Windows.Forms.RadioButton()
Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
Me.RadioButton4 = New System.Windows.Forms.RadioButton()
Me.GroupBox1.SuspendLayout()
Me.GroupBox2.SuspendLayout()
CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'Label1
'
Me.Label1.AutoSize = True
Me.Label1.Cursor = System.Windows.Forms.Cursors.Arrow
Me.Label1.Location = New System.Drawing.Point(13, 13)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(127, 15)
Me.Label1.TabIndex = 0
Me.Label1.Text = "查询加或减到总数："
'
'TargetTextBox
'
Me.TargetTextBox.Cursor = System.Windows.Forms.Cursors.Arrow
Me.TargetTextBox.Location = New System.Drawing.Point(137, 6)
Me.TargetTextBox.Name = "TargetTextBox"
Me.TargetTextBox.Size = New System.Drawing.Size(163, 25)
Me.TargetTextBox.TabIndex = 1
Me.TargetTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'Label2
'
Me.Label2.AutoSize = True
Me.Label2.Cursor = System.Windows.Forms.Cursors.Arrow
Me.Label2.Location = New System.Drawing.Point(10, 85)
Me.Label2.Name = "Label2"
Me.Label2.Size = New System.Drawing.Size(217, 15)
Me.Label2.TabIndex = 2
Me.Label2.Text = "最大查找单元格数：（可调整）"
'
'ResultTextBox
'
Me.ResultTextBox.Cursor = System.Windows.Forms.Cursors.Arrow
Me.ResultTextBox.Location = New System.Drawing.Point(223, 82)
Me.ResultTextBox.Name = "ResultTextBox"
Me.ResultTextBox.Size = New System.Drawing.Size(36, 25)
Me.ResultTextBox.TabIndex = 3
Me.ResultTextBox.Text = "100"
Me.ResultTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'VScroll1
'
Me.VScroll1.Cursor = System.Windows.Forms.Cursors.Arrow
Me.VScroll1.Location = New System.Drawing.Point(257, 82)
Me.VScroll1.Name = "VScroll1"
Me.VScroll1.Size = New System.Drawing.Size(17, 25)
Me.VScroll1.TabIndex = 4
'
'Check1
'
Me.Check1.AutoSize = True
Me.Check1.Checked = True
Me.Check1.CheckState = System.Windows.Forms.CheckState.Checked
Me.Check1.Cursor = System.Windows.Forms.Cursors.Arrow
Me.Check1.Location = New System.Drawing.Point(14, 113)
Me.Check1.Name = "Check1"
Me.Check1.Size = New System.Drawing.Size(341, 19)
Me.Check1.TabIndex = 5
Me.Check1.Text = "是否输出结果到空白表，不使用则直接标注结果（未实现请勿勾选）"
Me.Check1.UseVisualStyleBackColor = True
'
'Check2
'
Me.Check2.AutoSize = True
Me.Check2.Checked = True
Me.Check2.CheckState = System.Windows.Forms.CheckState.Checked
Me.Check2.Cursor = System.Windows.Forms.Cursors.Arrow
Me.Check2.Location = New System.Drawing.Point(14, 138)
Me.Check2.Name = "Check2"
Me.Check2.Size = New System.Drawing.Size(296, 19)
Me.Check2.TabIndex = 6
Me.Check2.Text = "是否显示非跨表查询结果"
Me.Check2.UseVisualStyleBackColor = True
'
'Command1
'
Me.Command1.Cursor = System.Windows.Forms.Cursors.Arrow
Me.Command1.Location = New System.Drawing.Point(34, 296)
Me.Command1.Name = "Command1"
Me.Command1.Size = New System.Drawing.Size(93, 28)
Me.Command1.TabIndex = 7
Me.Command1.Text = "开始查询"
Me.Command1.UseVisualStyleBackColor = True
'
'Command2
'
Me.Command2.Cursor = System.Windows.Forms.Cursors.Arrow
Me.Command2.Location = New System.Drawing.Point(226, 296)
Me.Command2.Name = "Command2"
Me.Command2.Size = New System.Drawing.Size(83, 28)
Me.Command2.TabIndex = 8
Me.Command2.Text = "退   出"
Me.Command2.UseVisualStyleBackColor = True
'
'RunButton
'
Me.RunButton.Cursor = System.Windows.Forms.Cursors.Arrow
Me.RunButton.Location = New System.Drawing.Point(271, 296)
Me.RunButton.Name = "RunButton"
Me.RunButton.Size = New System.Drawing.Size(99, 28)
Me.RunButton.TabIndex = 8
Me.RunButton.Text = "恢复执行"
Me.RunButton.UseVisualStyleBackColor = True
Me.RunButton.Visible = False
'
'ProgressBar1
'
Me.ProgressBar1.Cursor = System.Windows.Forms.Cursors.Arrow
Me.ProgressBar1.Location = New System.Drawing.Point(-3, 242)
Me.ProgressBar1.Maximum = 420
Me.ProgressBar1.Name = "ProgressBar1"
Me.ProgressBar1.Size = New System.Drawing.Size(395, 14)
Me.ProgressBar1.Step = 1
Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
Me.ProgressBar1.TabIndex = 9
Me.ProgressBar1.Visible = False
'
'Label3
'
Me.Label3.AutoSize = True
Me.Label3.Cursor = System.Windows.Forms.Cursors.Arrow
Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
Me.Label3.ForeColor = System.Drawing.Color.Blue
Me.Label3.Location = New System.Drawing.Point(12, 261)
Me.Label3.Name = "Label3"
Me.Label3.Size = New System.Drawing.Size(233, 12)
Me.Label3.TabIndex = 10
Me.Label3.Text = "【星河学院】"
'
'SummaryCheck
'
Me.SummaryCheck.AutoSize = True
Me.SummaryCheck.Checked = True
Me.SummaryCheck.CheckState = System.Windows.Forms.CheckState.Checked
Me.SummaryCheck.Cursor = System.Windows.Forms.Cursors.Arrow
Me.SummaryCheck.Location = New System.Drawing.Point(14, 160)
Me.SummaryCheck.Name = "SummaryCheck"
Me.SummaryCheck.Size = New System.Drawing.Size(176, 19)
Me.SummaryCheck.TabIndex = 11
Me.SummaryCheck.Text = "保持选中单元格数值显示"
Me.SummaryCheck.UseVisualStyleBackColor = True
'
'LinkLabel1
'
Me.LinkLabel1.AutoSize = True
Me.LinkLabel1.Cursor = System.Windows.Forms.Cursors.Arrow
Me.LinkLabel1.Location = New System.Drawing.Point(190, 161)
Me.LinkLabel1.Name = "LinkLabel1"
Me.LinkLabel1.Size = New System.Drawing.Size(37, 15)
Me.LinkLabel1.TabIndex = 12
Me.LinkLabel1.TabStop = True
Me.LinkLabel1.Text = "说明…"
'
'GroupBox1
'
Me.GroupBox1.Controls.Add(Me.LinkLabel2)
Me.GroupBox1.Controls.Add(Me.RadioButton2)
Me.GroupBox1.Controls.Add(Me.RadioButton1)
Me.GroupBox1.Controls.Add(Me.Label4)
Me.GroupBox1.Location = New System.Drawing.Point(13, 31)
Me.GroupBox1.Name = "GroupBox1"
Me.GroupBox1.Size = New System.Drawing.Size(371, 45)
Me.GroupBox1.TabIndex = 13
Me.GroupBox1.TabStop = False
'
'LinkLabel2
'
Me.LinkLabel2.AutoSize = True
Me.LinkLabel2.Location = New System.Drawing.Point(320, 19)
Me.LinkLabel2.Name = "LinkLabel2"
Me.LinkLabel2.Size = New System.Drawing.Size(37, 15)
Me.LinkLabel2.TabIndex = 3
Me.LinkLabel2.TabStop = True
Me.LinkLabel2.Text = "说明…"
'
'RadioButton2
'
Me.RadioButton2.AutoSize = True
Me.RadioButton2.Location = New System.Drawing.Point(222, 19)
Me.RadioButton2.Name = "RadioButton2"
Me.RadioButton2.Size = New System.Drawing.Size(47, 16)
Me.RadioButton2.TabIndex = 2
Me.RadioButton2.Text = "关闭"
Me.RadioButton2.UseVisualStyleBackColor = True
'
'RadioButton1
'
Me.RadioButton1.AutoSize = True
Me.RadioButton1.Checked = True
Me.RadioButton1.Location = New System.Drawing.Point(139, 19)
Me.RadioButton1.Name = "RadioButton1"
Me.RadioButton1.Size = New System.Drawing.Size(47, 16)
Me.RadioButton1.TabIndex = 1
Me.RadioButton1.TabStop = True
Me.RadioButton1.Text = "开启"
Me.RadioButton1.UseVisualStyleBackColor = True
'
'Label4
'
Me.Label4.AutoSize = True
Me.Label4.Location = New System.Drawing.Point(6, 21)
Me.Label4.Name = "Label4"
Me.Label4.Size = New System.Drawing.Size(127, 15)
Me.Label4.TabIndex = 0
Me.Label4.Text = "查询加或减到总数："
'
'GroupBox2
'
Me.GroupBox2.Controls.Add(Me.NumericUpDown2)
Me.GroupBox2.Controls.Add(Me.RadioButton3)
Me.GroupBox2.Controls.Add(Me.NumericUpDown1)
Me.GroupBox2.Controls.Add(Me.RadioButton4)
Me.GroupBox2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
Me.GroupBox2.Location = New System.Drawing.Point(12, 186)
Me.GroupBox2.Name = "GroupBox2"
Me.GroupBox2.Size = New System.Drawing.Size(372, 50)
Me.GroupBox2.TabIndex = 15
Me.GroupBox2.TabStop = False
Me.GroupBox2.Text = "自定义小数位数"
'
'NumericUpDown2
'
Me.NumericUpDown2.Location = New System.Drawing.Point(219, 22)
Me.NumericUpDown2.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
Me.NumericUpDown2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
Me.NumericUpDown2.Name = "NumericUpDown2"
Me.NumericUpDown2.Size = New System.Drawing.Size(56, 21)
Me.NumericUpDown2.TabIndex = 5
Me.NumericUpDown2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
Me.NumericUpDown2.Value = New Decimal(New Integer() {1, 0, 0, 0})
'
'RadioButton3
'
Me.RadioButton3.AutoSize = True
Me.RadioButton3.Checked = True
Me.RadioButton3.Location = New System.Drawing.Point(10, 24)
Me.RadioButton3.Name = "RadioButton3"
Me.RadioButton3.Size = New System.Drawing.Size(59, 16)
Me.RadioButton3.TabIndex = 3
Me.RadioButton3.TabStop = True
Me.RadioButton3.Text = "自动"
Me.RadioButton3.UseVisualStyleBackColor = True
'
'NumericUpDown1
'
Me.NumericUpDown1.Location = New System.Drawing.Point(133, 23)
Me.NumericUpDown1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
Me.NumericUpDown1.Name = "NumericUpDown1"
Me.NumericUpDown1.Size = New System.Drawing.Size(56, 21)
Me.NumericUpDown1.TabIndex = 1
Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
'
'RadioButton4
'
Me.RadioButton4.AutoSize = True
Me.RadioButton4.Location = New System.Drawing.Point(101, 24)
Me.RadioButton4.Name = "RadioButton4"
Me.RadioButton4.Size = New System.Drawing.Size(197, 16)
Me.RadioButton4.TabIndex = 4
Me.RadioButton4.Text = "采用所选单元格小数位数的最大值"
Me.RadioButton4.UseVisualStyleBackColor = True
'
'SubsetSumForm
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.ClientSize = New System.Drawing.Size(396, 331)
Me.Controls.Add(Me.GroupBox2)
Me.Controls.Add(Me.LinkLabel1)
Me.Controls.Add(Me.SummaryCheck)
Me.Controls.Add(Me.RunButton)
Me.Controls.Add(Me.Command2)
Me.Controls.Add(Me.Command1)
Me.Controls.Add(Me.Label3)
Me.Controls.Add(Me.ProgressBar1)
Me.Controls.Add(Me.Check2)
Me.Controls.Add(Me.Check1)
Me.Controls.Add(Me.VScroll1)
Me.Controls.Add(Me.ResultTextBox)
Me.Controls.Add(Me.Label2)
Me.Controls.Add(Me.TargetTextBox)
Me.Controls.Add(Me.Label1)
Me.Controls.Add(Me.GroupBox1)
Me.Cursor = System.Windows.Forms.Cursors.Arrow
Me.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
Me.Margin = New System.Windows.Forms.Padding(4)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "SubsetSumForm"
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "按合计值寻找数据 V1.8b 版"
Me.GroupBox1.ResumeLayout(False)
Me.GroupBox1.PerformLayout()
Me.GroupBox2.ResumeLayout(False)
Me.GroupBox2.PerformLayout()
CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TargetTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ResultTextBox As System.Windows.Forms.TextBox
    Friend WithEvents VScroll1 As System.Windows.Forms.VScrollBar
    Friend WithEvents Check1 As System.Windows.Forms.CheckBox
    Friend WithEvents Check2 As System.Windows.Forms.CheckBox
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Command2 As System.Windows.Forms.Button
    Friend WithEvents RunButton As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SummaryCheck As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown

End Class
