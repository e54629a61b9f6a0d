<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ToolboxForm30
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
        Me.components = New System.ComponentModel.Container()
        Me.SheetNameCheck = New System.Windows.Forms.CheckBox()
        Me.HeaderCheck = New System.Windows.Forms.CheckBox()
        Me.FormulaCheck = New System.Windows.Forms.CheckBox()
        Me.FilterCheck = New System.Windows.Forms.CheckBox()
        Me.HiddenCheck = New System.Windows.Forms.CheckBox()
        Me.FreezeCheck = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SourceCombo = New System.Windows.Forms.ComboBox()
        Me.TargetCombo = New System.Windows.Forms.ComboBox()
        Me.PathText = New System.Windows.Forms.TextBox()
        Me.ModeCombo = New System.Windows.Forms.ComboBox()
        Me.PatternText = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.SkipBlankCheck = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SelectAllCheck = New System.Windows.Forms.CheckBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.ProtectCheck = New System.Windows.Forms.CheckBox()
        Me.ReplaceCheck = New System.Windows.Forms.CheckBox()
        Me.SummaryCheck = New System.Windows.Forms.CheckBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'SheetNameCheck
        '
        Me.SheetNameCheck.AutoSize = True
        Me.SheetNameCheck.BackColor = System.Drawing.SystemColors.Control
        Me.SheetNameCheck.Checked = True
        Me.SheetNameCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SheetNameCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.SheetNameCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SheetNameCheck.Location = New System.Drawing.Point(14, 276)
        Me.SheetNameCheck.Margin = New System.Windows.Forms.Padding(2)
        Me.SheetNameCheck.Name = "SheetNameCheck"
        Me.SheetNameCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SheetNameCheck.Size = New System.Drawing.Size(96, 16)
        Me.SheetNameCheck.TabIndex = 32
        Me.SheetNameCheck.Text = "替换时打开处"
        Me.SheetNameCheck.UseVisualStyleBackColor = False
        '
        'HeaderCheck
        '
        Me.HeaderCheck.AutoSize = True
        Me.HeaderCheck.BackColor = System.Drawing.SystemColors.Control
        Me.HeaderCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.HeaderCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HeaderCheck.Location = New System.Drawing.Point(314, 222)
        Me.HeaderCheck.Margin = New System.Windows.Forms.Padding(2)
        Me.HeaderCheck.Name = "HeaderCheck"
        Me.HeaderCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HeaderCheck.Size = New System.Drawing.Size(84, 16)
        Me.HeaderCheck.TabIndex = 31
        Me.HeaderCheck.Text = "全角"
        Me.HeaderCheck.UseVisualStyleBackColor = False
        '
        'FormulaCheck
        '
        Me.FormulaCheck.AutoSize = True
        Me.FormulaCheck.BackColor = System.Drawing.SystemColors.Control
        Me.FormulaCheck.Checked = True
        Me.FormulaCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FormulaCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormulaCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormulaCheck.Location = New System.Drawing.Point(161, 222)
        Me.FormulaCheck.Margin = New System.Windows.Forms.Padding(2)
        Me.FormulaCheck.Name = "FormulaCheck"
        Me.FormulaCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FormulaCheck.Size = New System.Drawing.Size(84, 16)
        Me.FormulaCheck.TabIndex = 30
        Me.FormulaCheck.Text = "半角"
        Me.FormulaCheck.UseVisualStyleBackColor = False
        '
        'FilterCheck
        '
        Me.FilterCheck.AutoSize = True
        Me.FilterCheck.BackColor = System.Drawing.SystemColors.Control
        Me.FilterCheck.Checked = True
        Me.FilterCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FilterCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.FilterCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FilterCheck.Location = New System.Drawing.Point(161, 247)
        Me.FilterCheck.Margin = New System.Windows.Forms.Padding(2)
        Me.FilterCheck.Name = "FilterCheck"
        Me.FilterCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FilterCheck.Size = New System.Drawing.Size(96, 16)
        Me.FilterCheck.TabIndex = 29
        Me.FilterCheck.Text = "排除"
        Me.FilterCheck.UseVisualStyleBackColor = False
        '
        'HiddenCheck
        '
        Me.HiddenCheck.AutoSize = True
        Me.HiddenCheck.BackColor = System.Drawing.SystemColors.Control
        Me.HiddenCheck.Checked = True
        Me.HiddenCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HiddenCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.HiddenCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HiddenCheck.Location = New System.Drawing.Point(14, 249)
        Me.HiddenCheck.Margin = New System.Windows.Forms.Padding(2)
        Me.HiddenCheck.Name = "HiddenCheck"
        Me.HiddenCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HiddenCheck.Size = New System.Drawing.Size(84, 16)
        Me.HiddenCheck.TabIndex = 28
        Me.HiddenCheck.Text = "查找内容"
        Me.HiddenCheck.UseVisualStyleBackColor = False
        '
        'FreezeCheck
        '
        Me.FreezeCheck.AutoSize = True
        Me.FreezeCheck.BackColor = System.Drawing.SystemColors.Control
        Me.FreezeCheck.Checked = True
        Me.FreezeCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FreezeCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.FreezeCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FreezeCheck.Location = New System.Drawing.Point(14, 220)
        Me.FreezeCheck.Margin = New System.Windows.Forms.Padding(2)
        Me.FreezeCheck.Name = "FreezeCheck"
        Me.FreezeCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FreezeCheck.Size = New System.Drawing.Size(72, 16)
        Me.FreezeCheck.TabIndex = 27
        Me.FreezeCheck.Text = "大小"
        Me.FreezeCheck.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(16, 304)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(437, 12)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "字体"
        '
        'SourceCombo
        '
        Me.SourceCombo.BackColor = System.Drawing.SystemColors.Window
        Me.SourceCombo.Cursor = System.Windows.Forms.Cursors.Default
        Me.SourceCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SourceCombo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SourceCombo.Location = New System.Drawing.Point(92, 18)
        Me.SourceCombo.Margin = New System.Windows.Forms.Padding(2)
        Me.SourceCombo.Name = "SourceCombo"
        Me.SourceCombo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SourceCombo.Size = New System.Drawing.Size(188, 20)
        Me.SourceCombo.TabIndex = 15
        '
        'TargetCombo
        '
        Me.TargetCombo.BackColor = System.Drawing.SystemColors.Window
        Me.TargetCombo.Cursor = System.Windows.Forms.Cursors.Default
        Me.TargetCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TargetCombo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TargetCombo.Location = New System.Drawing.Point(104, 45)
        Me.TargetCombo.Margin = New System.Windows.Forms.Padding(2)
        Me.TargetCombo.Name = "TargetCombo"
        Me.TargetCombo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TargetCombo.Size = New System.Drawing.Size(174, 20)
        Me.TargetCombo.TabIndex = 14
        '
        'PathText
        '
        Me.PathText.AcceptsReturn = True
        Me.PathText.BackColor = System.Drawing.SystemColors.Window
        Me.PathText.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PathText.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PathText.Location = New System.Drawing.Point(344, 33)
        Me.PathText.Margin = New System.Windows.Forms.Padding(2)
        Me.PathText.MaxLength = 0
        Me.PathText.Name = "PathText"
        Me.PathText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PathText.Size = New System.Drawing.Size(48, 21)
        Me.PathText.TabIndex = 13
        Me.PathText.Text = ""
        Me.PathText.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ModeCombo
        '
        Me.ModeCombo.BackColor = System.Drawing.SystemColors.Window
        Me.ModeCombo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ModeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ModeCombo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ModeCombo.Location = New System.Drawing.Point(92, 73)
        Me.ModeCombo.Margin = New System.Windows.Forms.Padding(2)
        Me.ModeCombo.Name = "ModeCombo"
        Me.ModeCombo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ModeCombo.Size = New System.Drawing.Size(186, 20)
        Me.ModeCombo.TabIndex = 12
        '
        'PatternText
        '
        Me.PatternText.AcceptsReturn = True
        Me.PatternText.BackColor = System.Drawing.SystemColors.Window
        Me.PatternText.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PatternText.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PatternText.Location = New System.Drawing.Point(344, 72)
        Me.PatternText.Margin = New System.Windows.Forms.Padding(2)
        Me.PatternText.MaxLength = 0
        Me.PatternText.Name = "PatternText"
        Me.PatternText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PatternText.Size = New System.Drawing.Size(48, 21)
        Me.PatternText.TabIndex = 11
        Me.PatternText.Text = ""
        Me.PatternText.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(15, 104)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(209, 12)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "在工作表中查找(不涉及工作簿 xls,xlsx格式)"
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(98, 329)
        Me.Command2.Margin = New System.Windows.Forms.Padding(2)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(87, 34)
        Me.Command2.TabIndex = 34
        Me.Command2.Text = "查 找"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'SkipBlankCheck
        '
        Me.SkipBlankCheck.AutoSize = True
        Me.SkipBlankCheck.BackColor = System.Drawing.SystemColors.Control
        Me.SkipBlankCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.SkipBlankCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SkipBlankCheck.Location = New System.Drawing.Point(161, 276)
        Me.SkipBlankCheck.Margin = New System.Windows.Forms.Padding(2)
        Me.SkipBlankCheck.Name = "SkipBlankCheck"
        Me.SkipBlankCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SkipBlankCheck.Size = New System.Drawing.Size(96, 16)
        Me.SkipBlankCheck.TabIndex = 33
        Me.SkipBlankCheck.Text = "搜索时打开处"
        Me.SkipBlankCheck.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(4, 19)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "查找范围："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(4, 47)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(101, 12)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "作用表位置："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(4, 76)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(77, 12)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "替换操作"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(299, 76)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(41, 12)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "为："
        '
        'SelectAllCheck
        '
        Me.SelectAllCheck.AutoSize = True
        Me.SelectAllCheck.BackColor = System.Drawing.SystemColors.Control
        Me.SelectAllCheck.Checked = True
        Me.SelectAllCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SelectAllCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.SelectAllCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelectAllCheck.Location = New System.Drawing.Point(12, 4)
        Me.SelectAllCheck.Margin = New System.Windows.Forms.Padding(2)
        Me.SelectAllCheck.Name = "SelectAllCheck"
        Me.SelectAllCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SelectAllCheck.Size = New System.Drawing.Size(84, 16)
        Me.SelectAllCheck.TabIndex = 38
        Me.SelectAllCheck.Text = "设置"
        Me.SelectAllCheck.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.AutoSize = True
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.SourceCombo)
        Me.Frame1.Controls.Add(Me.TargetCombo)
        Me.Frame1.Controls.Add(Me.PathText)
        Me.Frame1.Controls.Add(Me.ModeCombo)
        Me.Frame1.Controls.Add(Me.PatternText)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(6, 5)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(440, 130)
        Me.Frame1.TabIndex = 36
        Me.Frame1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(299, 36)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "为："
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(284, 331)
        Me.Command1.Margin = New System.Windows.Forms.Padding(2)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(87, 34)
        Me.Command1.TabIndex = 26
        Me.Command1.Text = "取 消"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'ProtectCheck
        '
        Me.ProtectCheck.AutoSize = True
        Me.ProtectCheck.BackColor = System.Drawing.SystemColors.Control
        Me.ProtectCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProtectCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ProtectCheck.Location = New System.Drawing.Point(180, 43)
        Me.ProtectCheck.Margin = New System.Windows.Forms.Padding(2)
        Me.ProtectCheck.Name = "ProtectCheck"
        Me.ProtectCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProtectCheck.Size = New System.Drawing.Size(72, 16)
        Me.ProtectCheck.TabIndex = 26
        Me.ProtectCheck.Text = "单元格完全匹配"
        Me.ProtectCheck.UseVisualStyleBackColor = False
        '
        'ReplaceCheck
        '
        Me.ReplaceCheck.AutoSize = True
        Me.ReplaceCheck.BackColor = System.Drawing.SystemColors.Control
        Me.ReplaceCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.ReplaceCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ReplaceCheck.Location = New System.Drawing.Point(46, 43)
        Me.ReplaceCheck.Margin = New System.Windows.Forms.Padding(2)
        Me.ReplaceCheck.Name = "ReplaceCheck"
        Me.ReplaceCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ReplaceCheck.Size = New System.Drawing.Size(96, 16)
        Me.ReplaceCheck.TabIndex = 24
        Me.ReplaceCheck.Text = "区分大小写"
        Me.ReplaceCheck.UseVisualStyleBackColor = False
        '
        'SummaryCheck
        '
        Me.SummaryCheck.AutoSize = True
        Me.SummaryCheck.BackColor = System.Drawing.SystemColors.Control
        Me.SummaryCheck.Checked = True
        Me.SummaryCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SummaryCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.SummaryCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SummaryCheck.Location = New System.Drawing.Point(10, 23)
        Me.SummaryCheck.Margin = New System.Windows.Forms.Padding(2)
        Me.SummaryCheck.Name = "SummaryCheck"
        Me.SummaryCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SummaryCheck.Size = New System.Drawing.Size(276, 16)
        Me.SummaryCheck.TabIndex = 23
        Me.SummaryCheck.Text = "将修改内容限制在当前选定范围内（而非整张表格）"
        Me.SummaryCheck.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.ProtectCheck)
        Me.Frame2.Controls.Add(Me.ReplaceCheck)
        Me.Frame2.Controls.Add(Me.SummaryCheck)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 143)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(438, 66)
        Me.Frame2.TabIndex = 37
        Me.Frame2.TabStop = False
        Me.Frame2.Text = " "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(123, -1)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(203, 12)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "查找选项"
        '
        'ToolboxForm30
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Command1
        Me.ClientSize = New System.Drawing.Size(457, 374)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.SkipBlankCheck)
        Me.Controls.Add(Me.SheetNameCheck)
        Me.Controls.Add(Me.HeaderCheck)
        Me.Controls.Add(Me.FormulaCheck)
        Me.Controls.Add(Me.FilterCheck)
        Me.Controls.Add(Me.HiddenCheck)
        Me.Controls.Add(Me.FreezeCheck)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.SelectAllCheck)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Command1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ToolboxForm30"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "查找替换"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents SheetNameCheck As System.Windows.Forms.CheckBox
    Public WithEvents HeaderCheck As System.Windows.Forms.CheckBox
    Public WithEvents FormulaCheck As System.Windows.Forms.CheckBox
    Public WithEvents FilterCheck As System.Windows.Forms.CheckBox
    Public WithEvents HiddenCheck As System.Windows.Forms.CheckBox
    Public WithEvents FreezeCheck As System.Windows.Forms.CheckBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents SourceCombo As System.Windows.Forms.ComboBox
    Public WithEvents TargetCombo As System.Windows.Forms.ComboBox
    Public WithEvents PathText As System.Windows.Forms.TextBox
    Public WithEvents ModeCombo As System.Windows.Forms.ComboBox
    Public WithEvents PatternText As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents SkipBlankCheck As System.Windows.Forms.CheckBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents SelectAllCheck As System.Windows.Forms.CheckBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents ProtectCheck As System.Windows.Forms.CheckBox
    Public WithEvents ReplaceCheck As System.Windows.Forms.CheckBox
    Public WithEvents SummaryCheck As System.Windows.Forms.CheckBox
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
