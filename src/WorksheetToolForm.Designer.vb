<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WorksheetToolForm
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
        Me.bHelp = New System.Windows.Forms.Button()
        Me.bExit = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.WorkbookRadio = New System.Windows.Forms.RadioButton()
        Me.SheetRadio = New System.Windows.Forms.RadioButton()
        Me.RangeRadio = New System.Windows.Forms.RadioButton()
        Me.Radio1ByValue = New System.Windows.Forms.RadioButton()
        Me.RadioByBS = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'bHelp
        '
        Me.bHelp.BackColor = System.Drawing.SystemColors.Control
        Me.bHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.bHelp.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bHelp.Location = New System.Drawing.Point(223, 372)
        Me.bHelp.Margin = New System.Windows.Forms.Padding(2)
        Me.bHelp.Name = "bHelp"
        Me.bHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bHelp.Size = New System.Drawing.Size(75, 32)
        Me.bHelp.TabIndex = 29
        Me.bHelp.Text = "帮助说明"
        Me.bHelp.UseVisualStyleBackColor = False
        '
        'bExit
        '
        Me.bExit.BackColor = System.Drawing.SystemColors.Control
        Me.bExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.bExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bExit.Location = New System.Drawing.Point(351, 371)
        Me.bExit.Margin = New System.Windows.Forms.Padding(2)
        Me.bExit.Name = "bExit"
        Me.bExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bExit.Size = New System.Drawing.Size(75, 32)
        Me.bExit.TabIndex = 28
        Me.bExit.Text = "关闭"
        Me.bExit.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(11, 373)
        Me.Command1.Margin = New System.Windows.Forms.Padding(2)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(82, 32)
        Me.Command1.TabIndex = 27
        Me.Command1.Text = "开始设置"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(14, 94)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(233, 12)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "设置行高单位为：点"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 189)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(174, 46)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "调整方向"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(95, 20)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "否,删除"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(18, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "是(保留)"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(100, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 12)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "保留合并单元格"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(192, 15)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {409, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(59, 21)
        Me.NumericUpDown1.TabIndex = 33
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown1.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(14, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(281, 12)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "设置行高单位"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.WorkbookRadio)
        Me.GroupBox2.Controls.Add(Me.SheetRadio)
        Me.GroupBox2.Controls.Add(Me.RangeRadio)
        Me.GroupBox2.Location = New System.Drawing.Point(180, 189)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(289, 46)
        Me.GroupBox2.TabIndex = 36
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "调整范围"
        '
        'WorkbookRadio
        '
        Me.WorkbookRadio.AutoSize = True
        Me.WorkbookRadio.Location = New System.Drawing.Point(7, 19)
        Me.WorkbookRadio.Name = "WorkbookRadio"
        Me.WorkbookRadio.Size = New System.Drawing.Size(71, 16)
        Me.WorkbookRadio.TabIndex = 2
        Me.WorkbookRadio.TabStop = True
        Me.WorkbookRadio.Text = "全文"
        Me.WorkbookRadio.UseVisualStyleBackColor = True
        '
        'SheetRadio
        '
        Me.SheetRadio.AutoSize = True
        Me.SheetRadio.Location = New System.Drawing.Point(179, 19)
        Me.SheetRadio.Name = "SheetRadio"
        Me.SheetRadio.Size = New System.Drawing.Size(71, 16)
        Me.SheetRadio.TabIndex = 1
        Me.SheetRadio.Text = "按照纸型"
        Me.SheetRadio.UseVisualStyleBackColor = True
        '
        'RangeRadio
        '
        Me.RangeRadio.AutoSize = True
        Me.RangeRadio.Checked = True
        Me.RangeRadio.Location = New System.Drawing.Point(87, 19)
        Me.RangeRadio.Name = "RangeRadio"
        Me.RangeRadio.Size = New System.Drawing.Size(83, 16)
        Me.RangeRadio.TabIndex = 0
        Me.RangeRadio.TabStop = True
        Me.RangeRadio.Text = "按照版芯"
        Me.RangeRadio.UseVisualStyleBackColor = True
        '
        'Radio1ByValue
        '
        Me.Radio1ByValue.AutoSize = True
        Me.Radio1ByValue.Checked = True
        Me.Radio1ByValue.Location = New System.Drawing.Point(7, 17)
        Me.Radio1ByValue.Name = "Radio1ByValue"
        Me.Radio1ByValue.Size = New System.Drawing.Size(83, 16)
        Me.Radio1ByValue.TabIndex = 38
        Me.Radio1ByValue.TabStop = True
        Me.Radio1ByValue.Text = "按照版面"
        Me.Radio1ByValue.UseVisualStyleBackColor = True
        '
        'RadioByBS
        '
        Me.RadioByBS.AutoSize = True
        Me.RadioByBS.Location = New System.Drawing.Point(7, 42)
        Me.RadioByBS.Name = "RadioByBS"
        Me.RadioByBS.Size = New System.Drawing.Size(95, 16)
        Me.RadioByBS.TabIndex = 39
        Me.RadioByBS.Text = "按照倍数"
        Me.RadioByBS.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(101, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 12)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "频率"
        '
        'TextBox1
        '
        Me.TextBox1.ForeColor = System.Drawing.Color.Blue
        Me.TextBox1.Location = New System.Drawing.Point(193, 41)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(59, 21)
        Me.TextBox1.TabIndex = 41
        Me.TextBox1.Text = "1"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(253, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(149, 12)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "用公式应用的个数"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.TextBox1)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Radio1ByValue)
        Me.GroupBox3.Controls.Add(Me.RadioByBS)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 237)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(466, 118)
        Me.GroupBox3.TabIndex = 43
        Me.GroupBox3.TabStop = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(298, 78)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(149, 12)
        Me.LinkLabel1.TabIndex = 44
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "作者邮箱 author@mail.example"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(5, 359)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(464, 10)
        Me.ProgressBar1.TabIndex = 44
        Me.ProgressBar1.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.LinkLabel2)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(464, 67)
        Me.GroupBox4.TabIndex = 45
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "说明"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(296, 42)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(122, 12)
        Me.LinkLabel2.TabIndex = 46
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "说明：更多sample_user"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(278, 12)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "全张设置行高，含目录、全文、后记、附录列表；正文中含附录（正文属于全文）各种行" & _
            "高应用；"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(382, 12)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "按照版面设置行高；一个版面中常规为1个标题行高，1个段落，1个标题行高，3个段落设置为同一行高，特殊的正文如果采用" & _
            "人工逐行调行了，则设置行高将显示其他的行高(可切换设置方式为版芯、纸型来消除多余行高)"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.LinkLabel1)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 77)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(466, 102)
        Me.GroupBox5.TabIndex = 46
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "注意事项"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(16, 78)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(281, 12)
        Me.Label12.TabIndex = 47
        Me.Label12.Text = "如果表格、图下方有注有说明，要将注与图错开一行设置"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(215, 12)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = "目录、后记、正文、图注：含有页码的"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(16, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(263, 12)
        Me.Label10.TabIndex = 45
        Me.Label10.Text = "普通行（使用首行缩进、不显示特殊标记的段落、行距加固定值的）："
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(437, 12)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "标题行：章节标题、参考文献、附录标题、中文摘要、英文摘要，关键词、论文集"
        '
        'WorksheetToolForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(475, 407)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.bHelp)
        Me.Controls.Add(Me.bExit)
        Me.Controls.Add(Me.Command1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WorksheetToolForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "最佳行高"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents bHelp As System.Windows.Forms.Button
    Public WithEvents bExit As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents SheetRadio As System.Windows.Forms.RadioButton
    Friend WithEvents RangeRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Radio1ByValue As System.Windows.Forms.RadioButton
    Friend WithEvents RadioByBS As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents WorkbookRadio As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
