<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeleteContentDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.FW3 = New System.Windows.Forms.RadioButton()
        Me.FW1 = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.FW2 = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.nPosition = New System.Windows.Forms.NumericUpDown()
        Me.oAfter = New System.Windows.Forms.RadioButton()
        Me.oBefore = New System.Windows.Forms.RadioButton()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelSL = New System.Windows.Forms.Label()
        Me.nSCcount = New System.Windows.Forms.NumericUpDown()
        Me.LabelSL2 = New System.Windows.Forms.Label()
        Me.chk_PLnotClosing = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tKTJW = New System.Windows.Forms.TextBox()
        Me.oKTJW = New System.Windows.Forms.RadioButton()
        Me.cheDELdjf = New System.Windows.Forms.CheckBox()
        Me.tDJF = New System.Windows.Forms.TextBox()
        Me.oDJF = New System.Windows.Forms.RadioButton()
        Me.oPosition = New System.Windows.Forms.RadioButton()
        Me.cKJ = New System.Windows.Forms.CheckBox()
        Me.Frame2.SuspendLayout()
        CType(Me.nPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.nSCcount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FW3
        '
        Me.FW3.AutoSize = True
        Me.FW3.BackColor = System.Drawing.SystemColors.Control
        Me.FW3.Cursor = System.Windows.Forms.Cursors.Default
        Me.FW3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FW3.Location = New System.Drawing.Point(191, 17)
        Me.FW3.Margin = New System.Windows.Forms.Padding(2)
        Me.FW3.Name = "FW3"
        Me.FW3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FW3.Size = New System.Drawing.Size(155, 16)
        Me.FW3.TabIndex = 7
        Me.FW3.Text = "工作表"
        Me.FW3.UseVisualStyleBackColor = False
        '
        'FW1
        '
        Me.FW1.AutoSize = True
        Me.FW1.BackColor = System.Drawing.SystemColors.Control
        Me.FW1.Checked = True
        Me.FW1.Cursor = System.Windows.Forms.Cursors.Default
        Me.FW1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FW1.Location = New System.Drawing.Point(7, 17)
        Me.FW1.Margin = New System.Windows.Forms.Padding(2)
        Me.FW1.Name = "FW1"
        Me.FW1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FW1.Size = New System.Drawing.Size(71, 16)
        Me.FW1.TabIndex = 5
        Me.FW1.TabStop = True
        Me.FW1.Text = "整个文档"
        Me.FW1.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(176, 271)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(87, 31)
        Me.Button1.TabIndex = 33
        Me.Button1.Text = "执行(&Y)"
        Me.ToolTip1.SetToolTip(Me.Button1, "")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.FW3)
        Me.Frame2.Controls.Add(Me.FW2)
        Me.Frame2.Controls.Add(Me.FW1)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(5, 6)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(440, 41)
        Me.Frame2.TabIndex = 27
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "删除范围："
        '
        'FW2
        '
        Me.FW2.AutoSize = True
        Me.FW2.BackColor = System.Drawing.SystemColors.Control
        Me.FW2.Cursor = System.Windows.Forms.Cursors.Default
        Me.FW2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FW2.Location = New System.Drawing.Point(96, 17)
        Me.FW2.Margin = New System.Windows.Forms.Padding(2)
        Me.FW2.Name = "FW2"
        Me.FW2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FW2.Size = New System.Drawing.Size(83, 16)
        Me.FW2.TabIndex = 6
        Me.FW2.Text = "选择范围内"
        Me.FW2.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(319, 271)
        Me.Command2.Margin = New System.Windows.Forms.Padding(2)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(87, 31)
        Me.Command2.TabIndex = 32
        Me.Command2.Text = "关闭(&C)"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(21, 271)
        Me.Command1.Margin = New System.Windows.Forms.Padding(2)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(94, 31)
        Me.Command1.TabIndex = 31
        Me.Command1.Text = "帮助(&H)"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'nPosition
        '
        Me.nPosition.Location = New System.Drawing.Point(82, 24)
        Me.nPosition.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nPosition.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nPosition.Name = "nPosition"
        Me.nPosition.Size = New System.Drawing.Size(63, 21)
        Me.nPosition.TabIndex = 13
        Me.nPosition.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nPosition.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'oAfter
        '
        Me.oAfter.AutoSize = True
        Me.oAfter.BackColor = System.Drawing.SystemColors.Control
        Me.oAfter.Checked = True
        Me.oAfter.Cursor = System.Windows.Forms.Cursors.Default
        Me.oAfter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.oAfter.Location = New System.Drawing.Point(191, 16)
        Me.oAfter.Margin = New System.Windows.Forms.Padding(2)
        Me.oAfter.Name = "oAfter"
        Me.oAfter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.oAfter.Size = New System.Drawing.Size(83, 16)
        Me.oAfter.TabIndex = 10
        Me.oAfter.TabStop = True
        Me.oAfter.Text = "之后"
        Me.oAfter.UseVisualStyleBackColor = False
        '
        'oBefore
        '
        Me.oBefore.AutoSize = True
        Me.oBefore.BackColor = System.Drawing.SystemColors.Control
        Me.oBefore.Cursor = System.Windows.Forms.Cursors.Default
        Me.oBefore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.oBefore.Location = New System.Drawing.Point(22, 16)
        Me.oBefore.Margin = New System.Windows.Forms.Padding(2)
        Me.oBefore.Name = "oBefore"
        Me.oBefore.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.oBefore.Size = New System.Drawing.Size(83, 16)
        Me.oBefore.TabIndex = 9
        Me.oBefore.TabStop = True
        Me.oBefore.Text = "之前"
        Me.oBefore.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.oAfter)
        Me.Frame1.Controls.Add(Me.oBefore)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(5, 78)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(440, 40)
        Me.Frame1.TabIndex = 28
        Me.Frame1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(151, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(125, 12)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "行"
        '
        'LabelSL
        '
        Me.LabelSL.AutoSize = True
        Me.LabelSL.Location = New System.Drawing.Point(16, 239)
        Me.LabelSL.Name = "LabelSL"
        Me.LabelSL.Size = New System.Drawing.Size(125, 12)
        Me.LabelSL.TabIndex = 34
        Me.LabelSL.Text = "删除下面选中的范围，"
        '
        'nSCcount
        '
        Me.nSCcount.Location = New System.Drawing.Point(143, 236)
        Me.nSCcount.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nSCcount.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nSCcount.Name = "nSCcount"
        Me.nSCcount.Size = New System.Drawing.Size(72, 21)
        Me.nSCcount.TabIndex = 35
        Me.nSCcount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nSCcount.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LabelSL2
        '
        Me.LabelSL2.AutoSize = True
        Me.LabelSL2.Location = New System.Drawing.Point(221, 240)
        Me.LabelSL2.Name = "LabelSL2"
        Me.LabelSL2.Size = New System.Drawing.Size(17, 12)
        Me.LabelSL2.TabIndex = 36
        Me.LabelSL2.Text = "作为独立的表位于最后面"
        '
        'chk_PLnotClosing
        '
        Me.chk_PLnotClosing.AutoSize = True
        Me.chk_PLnotClosing.Location = New System.Drawing.Point(390, 330)
        Me.chk_PLnotClosing.Name = "chk_PLnotClosing"
        Me.chk_PLnotClosing.Size = New System.Drawing.Size(240, 16)
        Me.chk_PLnotClosing.TabIndex = 49
        Me.chk_PLnotClosing.Text = "警告信息设置为自动点““是”””
        Me.chk_PLnotClosing.UseVisualStyleBackColor = True
        Me.chk_PLnotClosing.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.tKTJW)
        Me.GroupBox1.Controls.Add(Me.oKTJW)
        Me.GroupBox1.Controls.Add(Me.cheDELdjf)
        Me.GroupBox1.Controls.Add(Me.tDJF)
        Me.GroupBox1.Controls.Add(Me.oDJF)
        Me.GroupBox1.Controls.Add(Me.oPosition)
        Me.GroupBox1.Controls.Add(Me.nPosition)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 124)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(440, 107)
        Me.GroupBox1.TabIndex = 50
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(292, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(113, 12)
        Me.Label5.TabIndex = 36
        Me.Label5.Text = "个字符的行替换为"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(217, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 12)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "当单元格长度≥"
        '
        'tKTJW
        '
        Me.tKTJW.Location = New System.Drawing.Point(68, 78)
        Me.tKTJW.Name = "tKTJW"
        Me.tKTJW.Size = New System.Drawing.Size(143, 21)
        Me.tKTJW.TabIndex = 19
        '
        'oKTJW
        '
        Me.oKTJW.AutoSize = True
        Me.oKTJW.Location = New System.Drawing.Point(7, 80)
        Me.oKTJW.Name = "oKTJW"
        Me.oKTJW.Size = New System.Drawing.Size(59, 16)
        Me.oKTJW.TabIndex = 18
        Me.oKTJW.Text = "文本内"
        Me.oKTJW.UseVisualStyleBackColor = True
        '
        'cheDELdjf
        '
        Me.cheDELdjf.AutoSize = True
        Me.cheDELdjf.Location = New System.Drawing.Point(288, 52)
        Me.cheDELdjf.Name = "cheDELdjf"
        Me.cheDELdjf.Size = New System.Drawing.Size(144, 16)
        Me.cheDELdjf.TabIndex = 17
        Me.cheDELdjf.Text = "清空不一致单价单元格"
        Me.cheDELdjf.UseVisualStyleBackColor = True
        '
        'tDJF
        '
        Me.tDJF.Location = New System.Drawing.Point(56, 49)
        Me.tDJF.Name = "tDJF"
        Me.tDJF.Size = New System.Drawing.Size(155, 21)
        Me.tDJF.TabIndex = 16
        '
        'oDJF
        '
        Me.oDJF.AutoSize = True
        Me.oDJF.Location = New System.Drawing.Point(7, 51)
        Me.oDJF.Name = "oDJF"
        Me.oDJF.Size = New System.Drawing.Size(275, 16)
        Me.oDJF.TabIndex = 15
        Me.oDJF.Text = "单价"
        Me.oDJF.UseVisualStyleBackColor = True
        '
        'oPosition
        '
        Me.oPosition.AutoSize = True
        Me.oPosition.Checked = True
        Me.oPosition.Location = New System.Drawing.Point(7, 26)
        Me.oPosition.Name = "oPosition"
        Me.oPosition.Size = New System.Drawing.Size(71, 16)
        Me.oPosition.TabIndex = 14
        Me.oPosition.TabStop = True
        Me.oPosition.Text = "固定位置"
        Me.oPosition.UseVisualStyleBackColor = True
        '
        'cKJ
        '
        Me.cKJ.AutoSize = True
        Me.cKJ.Checked = True
        Me.cKJ.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cKJ.Location = New System.Drawing.Point(12, 59)
        Me.cKJ.Name = "cKJ"
        Me.cKJ.Size = New System.Drawing.Size(264, 16)
        Me.cKJ.TabIndex = 51
        Me.cKJ.Text = "删除整行文本内容不一致的行"
        Me.cKJ.UseVisualStyleBackColor = True
        '
        'DeleteContentDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Command2
        Me.ClientSize = New System.Drawing.Size(451, 310)
        Me.Controls.Add(Me.cKJ)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chk_PLnotClosing)
        Me.Controls.Add(Me.LabelSL2)
        Me.Controls.Add(Me.nSCcount)
        Me.Controls.Add(Me.LabelSL)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DeleteContentDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "删除段落"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.nPosition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.nSCcount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents FW3 As System.Windows.Forms.RadioButton
    Public WithEvents FW1 As System.Windows.Forms.RadioButton
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents FW2 As System.Windows.Forms.RadioButton
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents nPosition As System.Windows.Forms.NumericUpDown
    Public WithEvents oAfter As System.Windows.Forms.RadioButton
    Public WithEvents oBefore As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelSL As System.Windows.Forms.Label
    Friend WithEvents nSCcount As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelSL2 As System.Windows.Forms.Label
    Friend WithEvents chk_PLnotClosing As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tDJF As System.Windows.Forms.TextBox
    Friend WithEvents oDJF As System.Windows.Forms.RadioButton
    Friend WithEvents oPosition As System.Windows.Forms.RadioButton
    Friend WithEvents cheDELdjf As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tKTJW As System.Windows.Forms.TextBox
    Friend WithEvents oKTJW As System.Windows.Forms.RadioButton
    Friend WithEvents cKJ As System.Windows.Forms.CheckBox
End Class
