Partial Class MainForm2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.YL_TYBT = New System.Windows.Forms.Button()
        Me.YL_Exit = New System.Windows.Forms.Button()
        Me.FlButton = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.YL_LastH = New System.Windows.Forms.NumericUpDown()
        Me.YL_StartH = New System.Windows.Forms.NumericUpDown()
        Me.PerPageRowsSpin = New System.Windows.Forms.NumericUpDown()
        Me.ColumnCountSpin = New System.Windows.Forms.NumericUpDown()
        Me.SectionCountSpin = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.YL_新增工作表 = New System.Windows.Forms.CheckBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.PrintTitleCheck = New System.Windows.Forms.CheckBox()
        Me.YL_分页符 = New System.Windows.Forms.CheckBox()
        Me.FitToWidthCheck = New System.Windows.Forms.CheckBox()
        Me.YL_每页独立表头 = New System.Windows.Forms.CheckBox()
        Me.YL_清除公式 = New System.Windows.Forms.CheckBox()
        Me.YL_链接方式 = New System.Windows.Forms.CheckBox()
        Me.CutModeCheck = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me._components)
        Me.YL_Help = New System.Windows.Forms.Button()
        Me.DL_Help = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupThree = New System.Windows.Forms.GroupBox()
        Me.RowLimitUpDown = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ReplaceCheck = New System.Windows.Forms.CheckBox()
        Me.GroupTwo = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.SecondSpin = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.FirstSpin = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.RangeGroup = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.RangeTextBox = New System.Windows.Forms.TextBox()
        Me.DL_QYselect = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.DlRunButton = New System.Windows.Forms.Button()
        Me.DlOkButton = New System.Windows.Forms.Button()
        Me.DL_exit = New System.Windows.Forms.Button()
        Me.Frame1.SuspendLayout()
        CType(Me.YL_LastH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YL_StartH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PerPageRowsSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnCountSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SectionCountSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupThree.SuspendLayout()
        CType(Me.RowLimitUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupTwo.SuspendLayout()
        CType(Me.SecondSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FirstSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RangeGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'YL_TYBT
        '
        Me.YL_TYBT.BackColor = System.Drawing.SystemColors.Control
        Me.YL_TYBT.Cursor = System.Windows.Forms.Cursors.Default
        Me.YL_TYBT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YL_TYBT.Location = New System.Drawing.Point(97, 216)
        Me.YL_TYBT.Margin = New System.Windows.Forms.Padding(2)
        Me.YL_TYBT.Name = "YL_TYBT"
        Me.YL_TYBT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YL_TYBT.Size = New System.Drawing.Size(109, 31)
        Me.YL_TYBT.TabIndex = 22
        Me.YL_TYBT.Text = "YL_TYBT"
        Me.YL_TYBT.UseVisualStyleBackColor = False
        '
        'YL_Exit
        '
        Me.YL_Exit.BackColor = System.Drawing.SystemColors.Control
        Me.YL_Exit.Cursor = System.Windows.Forms.Cursors.Default
        Me.YL_Exit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.YL_Exit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YL_Exit.Location = New System.Drawing.Point(308, 216)
        Me.YL_Exit.Margin = New System.Windows.Forms.Padding(2)
        Me.YL_Exit.Name = "YL_Exit"
        Me.YL_Exit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YL_Exit.Size = New System.Drawing.Size(91, 31)
        Me.YL_Exit.TabIndex = 21
        Me.YL_Exit.Text = "取消"
        Me.YL_Exit.UseVisualStyleBackColor = False
        '
        'FlButton
        '
        Me.FlButton.BackColor = System.Drawing.SystemColors.Control
        Me.FlButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.FlButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FlButton.Location = New System.Drawing.Point(10, 216)
        Me.FlButton.Margin = New System.Windows.Forms.Padding(2)
        Me.FlButton.Name = "YL_FL"
        Me.FlButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlButton.Size = New System.Drawing.Size(83, 31)
        Me.FlButton.TabIndex = 20
        Me.FlButton.Text = "执行"
        Me.FlButton.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.YL_LastH)
        Me.Frame1.Controls.Add(Me.YL_StartH)
        Me.Frame1.Controls.Add(Me.PerPageRowsSpin)
        Me.Frame1.Controls.Add(Me.ColumnCountSpin)
        Me.Frame1.Controls.Add(Me.SectionCountSpin)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(5, 5)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(187, 158)
        Me.Frame1.TabIndex = 23
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Frame1"
        '
        'YL_LastH
        '
        Me.YL_LastH.Location = New System.Drawing.Point(101, 130)
        Me.YL_LastH.Maximum = New Decimal(New Integer() {1050000, 0, 0, 0})
        Me.YL_LastH.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.YL_LastH.Name = "YL_LastH"
        Me.YL_LastH.Size = New System.Drawing.Size(62, 21)
        Me.YL_LastH.TabIndex = 23
        Me.YL_LastH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.YL_LastH.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'YL_StartH
        '
        Me.YL_StartH.Location = New System.Drawing.Point(101, 102)
        Me.YL_StartH.Maximum = New Decimal(New Integer() {1050000, 0, 0, 0})
        Me.YL_StartH.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.YL_StartH.Name = "YL_StartH"
        Me.YL_StartH.Size = New System.Drawing.Size(62, 21)
        Me.YL_StartH.TabIndex = 22
        Me.YL_StartH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.YL_StartH.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PerPageRowsSpin
        '
        Me.PerPageRowsSpin.Location = New System.Drawing.Point(101, 75)
        Me.PerPageRowsSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.PerPageRowsSpin.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.PerPageRowsSpin.Name = "PerPageRowsSpin"
        Me.PerPageRowsSpin.Size = New System.Drawing.Size(62, 21)
        Me.PerPageRowsSpin.TabIndex = 21
        Me.PerPageRowsSpin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PerPageRowsSpin.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'ColumnCountSpin
        '
        Me.ColumnCountSpin.Location = New System.Drawing.Point(101, 45)
        Me.ColumnCountSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ColumnCountSpin.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ColumnCountSpin.Name = "ColumnCountSpin"
        Me.ColumnCountSpin.Size = New System.Drawing.Size(62, 21)
        Me.ColumnCountSpin.TabIndex = 20
        Me.ColumnCountSpin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnCountSpin.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'SectionCountSpin
        '
        Me.SectionCountSpin.Location = New System.Drawing.Point(101, 17)
        Me.SectionCountSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SectionCountSpin.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.SectionCountSpin.Name = "SectionCountSpin"
        Me.SectionCountSpin.Size = New System.Drawing.Size(62, 21)
        Me.SectionCountSpin.TabIndex = 19
        Me.SectionCountSpin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.SectionCountSpin.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(11, 132)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(77, 12)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Label5"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(11, 104)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(77, 12)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "每页打印列数"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(11, 79)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(89, 12)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "每页数据行"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(11, 47)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "每页打印列数"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(11, 22)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Label1"
        '
        'YL_新增工作表
        '
        Me.YL_新增工作表.AutoSize = True
        Me.YL_新增工作表.BackColor = System.Drawing.SystemColors.Control
        Me.YL_新增工作表.Checked = True
        Me.YL_新增工作表.CheckState = System.Windows.Forms.CheckState.Checked
        Me.YL_新增工作表.Cursor = System.Windows.Forms.Cursors.Default
        Me.YL_新增工作表.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YL_新增工作表.Location = New System.Drawing.Point(12, 18)
        Me.YL_新增工作表.Margin = New System.Windows.Forms.Padding(2)
        Me.YL_新增工作表.Name = "YL_新增工作表"
        Me.YL_新增工作表.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YL_新增工作表.Size = New System.Drawing.Size(84, 16)
        Me.YL_新增工作表.TabIndex = 20
        Me.YL_新增工作表.Text = "新增工作表"
        Me.YL_新增工作表.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.PrintTitleCheck)
        Me.Frame2.Controls.Add(Me.YL_分页符)
        Me.Frame2.Controls.Add(Me.FitToWidthCheck)
        Me.Frame2.Controls.Add(Me.YL_每页独立表头)
        Me.Frame2.Controls.Add(Me.YL_清除公式)
        Me.Frame2.Controls.Add(Me.YL_链接方式)
        Me.Frame2.Controls.Add(Me.YL_新增工作表)
        Me.Frame2.Controls.Add(Me.CutModeCheck)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(196, 6)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(216, 157)
        Me.Frame2.TabIndex = 24
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "起止范围"
        '
        'PrintTitleCheck
        '
        Me.PrintTitleCheck.AutoSize = True
        Me.PrintTitleCheck.BackColor = System.Drawing.SystemColors.Control
        Me.PrintTitleCheck.Checked = True
        Me.PrintTitleCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PrintTitleCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrintTitleCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrintTitleCheck.Location = New System.Drawing.Point(12, 131)
        Me.PrintTitleCheck.Margin = New System.Windows.Forms.Padding(2)
        Me.PrintTitleCheck.Name = "YL_DYYL"
        Me.PrintTitleCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrintTitleCheck.Size = New System.Drawing.Size(96, 16)
        Me.PrintTitleCheck.TabIndex = 26
        Me.PrintTitleCheck.Text = "YL_DYYL"
        Me.PrintTitleCheck.UseVisualStyleBackColor = False
        '
        'YL_分页符
        '
        Me.YL_分页符.AutoSize = True
        Me.YL_分页符.BackColor = System.Drawing.SystemColors.Control
        Me.YL_分页符.Checked = True
        Me.YL_分页符.CheckState = System.Windows.Forms.CheckState.Checked
        Me.YL_分页符.Cursor = System.Windows.Forms.Cursors.Default
        Me.YL_分页符.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YL_分页符.Location = New System.Drawing.Point(12, 108)
        Me.YL_分页符.Margin = New System.Windows.Forms.Padding(2)
        Me.YL_分页符.Name = "YL_分页符"
        Me.YL_分页符.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YL_分页符.Size = New System.Drawing.Size(84, 16)
        Me.YL_分页符.TabIndex = 25
        Me.YL_分页符.Text = "底部分页"
        Me.YL_分页符.UseVisualStyleBackColor = False
        '
        'FitToWidthCheck
        '
        Me.FitToWidthCheck.AutoSize = True
        Me.FitToWidthCheck.BackColor = System.Drawing.SystemColors.Control
        Me.FitToWidthCheck.Checked = True
        Me.FitToWidthCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FitToWidthCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.FitToWidthCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FitToWidthCheck.Location = New System.Drawing.Point(12, 86)
        Me.FitToWidthCheck.Margin = New System.Windows.Forms.Padding(2)
        Me.FitToWidthCheck.Name = "FitToWidthCheck"
        Me.FitToWidthCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FitToWidthCheck.Size = New System.Drawing.Size(114, 16)
        Me.FitToWidthCheck.TabIndex = 24
        Me.FitToWidthCheck.Text = "自动缩小页"
        Me.FitToWidthCheck.UseVisualStyleBackColor = False
        '
        'YL_每页独立表头
        '
        Me.YL_每页独立表头.AutoSize = True
        Me.YL_每页独立表头.BackColor = System.Drawing.SystemColors.Control
        Me.YL_每页独立表头.Checked = True
        Me.YL_每页独立表头.CheckState = System.Windows.Forms.CheckState.Checked
        Me.YL_每页独立表头.Cursor = System.Windows.Forms.Cursors.Default
        Me.YL_每页独立表头.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YL_每页独立表头.Location = New System.Drawing.Point(12, 63)
        Me.YL_每页独立表头.Margin = New System.Windows.Forms.Padding(2)
        Me.YL_每页独立表头.Name = "YL_每页独立表头"
        Me.YL_每页独立表头.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YL_每页独立表头.Size = New System.Drawing.Size(96, 16)
        Me.YL_每页独立表头.TabIndex = 23
        Me.YL_每页独立表头.Text = "每页表头"
        Me.YL_每页独立表头.UseVisualStyleBackColor = False
        '
        'YL_清除公式
        '
        Me.YL_清除公式.AutoSize = True
        Me.YL_清除公式.BackColor = System.Drawing.SystemColors.Control
        Me.YL_清除公式.Checked = True
        Me.YL_清除公式.CheckState = System.Windows.Forms.CheckState.Checked
        Me.YL_清除公式.Cursor = System.Windows.Forms.Cursors.Default
        Me.YL_清除公式.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YL_清除公式.Location = New System.Drawing.Point(99, 39)
        Me.YL_清除公式.Margin = New System.Windows.Forms.Padding(2)
        Me.YL_清除公式.Name = "YL_清除公式"
        Me.YL_清除公式.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YL_清除公式.Size = New System.Drawing.Size(72, 16)
        Me.YL_清除公式.TabIndex = 22
        Me.YL_清除公式.Text = "清除公式"
        Me.YL_清除公式.UseVisualStyleBackColor = False
        '
        'YL_链接方式
        '
        Me.YL_链接方式.AutoSize = True
        Me.YL_链接方式.BackColor = System.Drawing.SystemColors.Control
        Me.YL_链接方式.Cursor = System.Windows.Forms.Cursors.Default
        Me.YL_链接方式.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YL_链接方式.Location = New System.Drawing.Point(12, 41)
        Me.YL_链接方式.Margin = New System.Windows.Forms.Padding(2)
        Me.YL_链接方式.Name = "YL_链接方式"
        Me.YL_链接方式.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YL_链接方式.Size = New System.Drawing.Size(72, 16)
        Me.YL_链接方式.TabIndex = 21
        Me.YL_链接方式.Text = "与原文件链接"
        Me.YL_链接方式.UseVisualStyleBackColor = False
        '
        'CutModeCheck: used by the split (ApplyFormatting) and created by no layout; the files give
        'it no text, so it shows its name.
        '
        Me.CutModeCheck.AutoSize = True
        Me.CutModeCheck.Location = New System.Drawing.Point(99, 63)
        Me.CutModeCheck.Name = "CutModeCheck"
        Me.CutModeCheck.Size = New System.Drawing.Size(96, 16)
        Me.CutModeCheck.TabIndex = 27
        Me.CutModeCheck.Text = "CutModeCheck"
        '
        'YL_Help
        '
        Me.YL_Help.BackColor = System.Drawing.SystemColors.Control
        Me.YL_Help.Cursor = System.Windows.Forms.Cursors.Default
        Me.YL_Help.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.YL_Help.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YL_Help.Location = New System.Drawing.Point(213, 216)
        Me.YL_Help.Margin = New System.Windows.Forms.Padding(2)
        Me.YL_Help.Name = "YL_Help"
        Me.YL_Help.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YL_Help.Size = New System.Drawing.Size(91, 31)
        Me.YL_Help.TabIndex = 25
        Me.YL_Help.Text = "帮助"
        Me.ToolTip1.SetToolTip(Me.YL_Help, "")
        Me.YL_Help.UseVisualStyleBackColor = False
        '
        'DL_Help
        '
        Me.DL_Help.BackColor = System.Drawing.SystemColors.Control
        Me.DL_Help.Cursor = System.Windows.Forms.Cursors.Default
        Me.DL_Help.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.DL_Help.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DL_Help.Location = New System.Drawing.Point(213, 216)
        Me.DL_Help.Margin = New System.Windows.Forms.Padding(2)
        Me.DL_Help.Name = "DL_Help"
        Me.DL_Help.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DL_Help.Size = New System.Drawing.Size(91, 31)
        Me.DL_Help.TabIndex = 29
        Me.DL_Help.Text = "帮助"
        Me.ToolTip1.SetToolTip(Me.DL_Help, "")
        Me.DL_Help.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ItemSize = New System.Drawing.Size(72, 25)
        Me.TabControl1.Location = New System.Drawing.Point(3, 5)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(426, 287)
        Me.TabControl1.TabIndex = 26
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Frame1)
        Me.TabPage1.Controls.Add(Me.YL_Help)
        Me.TabPage1.Controls.Add(Me.Frame2)
        Me.TabPage1.Controls.Add(Me.YL_TYBT)
        Me.TabPage1.Controls.Add(Me.FlButton)
        Me.TabPage1.Controls.Add(Me.YL_Exit)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(418, 254)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "打印粘贴"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.Location = New System.Drawing.Point(10, 192)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(317, 12)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "本操作将环同一行的N条数据每页自动添加表头分页打印或复制"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.Location = New System.Drawing.Point(10, 171)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(402, 12)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "本操作将第1行开始的表头以下数据(注意环同行的物件)，每页自动添加表头分页打印或复制"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage2.Controls.Add(Me.GroupThree)
        Me.TabPage2.Controls.Add(Me.ReplaceCheck)
        Me.TabPage2.Controls.Add(Me.GroupTwo)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.RangeGroup)
        Me.TabPage2.Controls.Add(Me.DlRunButton)
        Me.TabPage2.Controls.Add(Me.DL_Help)
        Me.TabPage2.Controls.Add(Me.DlOkButton)
        Me.TabPage2.Controls.Add(Me.DL_exit)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(418, 254)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "打印粘贴"
        '
        'GroupThree
        '
        Me.GroupThree.Controls.Add(Me.RowLimitUpDown)
        Me.GroupThree.Controls.Add(Me.Label6)
        Me.GroupThree.Location = New System.Drawing.Point(6, 64)
        Me.GroupThree.Name = "GroupThree"
        Me.GroupThree.Size = New System.Drawing.Size(406, 50)
        Me.GroupThree.TabIndex = 38
        Me.GroupThree.TabStop = False
        '
        'RowLimitUpDown
        '
        Me.RowLimitUpDown.Location = New System.Drawing.Point(85, 18)
        Me.RowLimitUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.RowLimitUpDown.Name = "DL_MLLS"
        Me.RowLimitUpDown.Size = New System.Drawing.Size(52, 21)
        Me.RowLimitUpDown.TabIndex = 34
        Me.RowLimitUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.RowLimitUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(15, 22)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(65, 12)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "每页打印列数"
        '
        'ReplaceCheck
        '
        Me.ReplaceCheck.AutoSize = True
        Me.ReplaceCheck.Location = New System.Drawing.Point(16, 124)
        Me.ReplaceCheck.Name = "ReplaceCheck"
        Me.ReplaceCheck.Size = New System.Drawing.Size(96, 16)
        Me.ReplaceCheck.TabIndex = 0
        Me.ReplaceCheck.Text = "与原文件链接"
        Me.ReplaceCheck.UseVisualStyleBackColor = True
        '
        'GroupTwo
        '
        Me.GroupTwo.Controls.Add(Me.Label15)
        Me.GroupTwo.Controls.Add(Me.SecondSpin)
        Me.GroupTwo.Controls.Add(Me.Label14)
        Me.GroupTwo.Controls.Add(Me.Label13)
        Me.GroupTwo.Controls.Add(Me.FirstSpin)
        Me.GroupTwo.Enabled = False
        Me.GroupTwo.Location = New System.Drawing.Point(5, 137)
        Me.GroupTwo.Name = "GroupTwo"
        Me.GroupTwo.Size = New System.Drawing.Size(407, 48)
        Me.GroupTwo.TabIndex = 37
        Me.GroupTwo.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(282, 24)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(17, 12)
        Me.Label15.TabIndex = 39
        Me.Label15.Text = "每页数据行"
        '
        'SecondSpin
        '
        Me.SecondSpin.Location = New System.Drawing.Point(208, 20)
        Me.SecondSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SecondSpin.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SecondSpin.Name = "SecondSpin"
        Me.SecondSpin.Size = New System.Drawing.Size(61, 21)
        Me.SecondSpin.TabIndex = 38
        Me.SecondSpin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.SecondSpin.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(146, 24)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(41, 12)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "固定行"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(16, 24)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(65, 12)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "每页数据所隔行数"
        '
        'FirstSpin
        '
        Me.FirstSpin.Location = New System.Drawing.Point(87, 20)
        Me.FirstSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.FirstSpin.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.FirstSpin.Name = "FirstSpin"
        Me.FirstSpin.Size = New System.Drawing.Size(52, 21)
        Me.FirstSpin.TabIndex = 35
        Me.FirstSpin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FirstSpin.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(21, 193)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(353, 12)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "每页数据所隔行数"
        '
        'RangeGroup
        '
        Me.RangeGroup.Controls.Add(Me.Label12)
        Me.RangeGroup.Controls.Add(Me.RangeTextBox)
        Me.RangeGroup.Controls.Add(Me.DL_QYselect)
        Me.RangeGroup.Controls.Add(Me.Label11)
        Me.RangeGroup.Location = New System.Drawing.Point(5, -5)
        Me.RangeGroup.Name = "DL_grp1"
        Me.RangeGroup.Size = New System.Drawing.Size(407, 69)
        Me.RangeGroup.TabIndex = 35
        Me.RangeGroup.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label12.Location = New System.Drawing.Point(9, 45)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(213, 12)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "本操作将环同一行的N条数据每页自动添加表头分页打印或复制"
        '
        'RangeTextBox
        '
        Me.RangeTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RangeTextBox.Location = New System.Drawing.Point(154, 19)
        Me.RangeTextBox.Margin = New System.Windows.Forms.Padding(2)
        Me.RangeTextBox.Name = "DL_QY"
        Me.RangeTextBox.ReadOnly = True
        Me.RangeTextBox.Size = New System.Drawing.Size(115, 21)
        Me.RangeTextBox.TabIndex = 5
        Me.RangeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DL_QYselect
        '
        Me.DL_QYselect.Location = New System.Drawing.Point(269, 18)
        Me.DL_QYselect.Margin = New System.Windows.Forms.Padding(2)
        Me.DL_QYselect.Name = "DL_QYselect"
        Me.DL_QYselect.Size = New System.Drawing.Size(20, 22)
        Me.DL_QYselect.TabIndex = 6
        Me.DL_QYselect.Text = "…"
        Me.DL_QYselect.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(137, 12)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "相隔行数起始"
        '
        'DlRunButton
        '
        Me.DlRunButton.BackColor = System.Drawing.SystemColors.Control
        Me.DlRunButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.DlRunButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DlRunButton.Location = New System.Drawing.Point(128, 216)
        Me.DlRunButton.Margin = New System.Windows.Forms.Padding(2)
        Me.DlRunButton.Name = "DL_SL"
        Me.DlRunButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DlRunButton.Size = New System.Drawing.Size(81, 31)
        Me.DlRunButton.TabIndex = 30
        Me.DlRunButton.Text = "选列(&L)"
        Me.DlRunButton.UseVisualStyleBackColor = False
        '
        'DlOkButton
        '
        Me.DlOkButton.BackColor = System.Drawing.SystemColors.Control
        Me.DlOkButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.DlOkButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DlOkButton.Location = New System.Drawing.Point(10, 216)
        Me.DlOkButton.Margin = New System.Windows.Forms.Padding(2)
        Me.DlOkButton.Name = "DL_QD"
        Me.DlOkButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DlOkButton.Size = New System.Drawing.Size(114, 31)
        Me.DlOkButton.TabIndex = 26
        Me.DlOkButton.Text = "DL_QD"
        Me.DlOkButton.UseVisualStyleBackColor = False
        '
        'DL_exit
        '
        Me.DL_exit.BackColor = System.Drawing.SystemColors.Control
        Me.DL_exit.Cursor = System.Windows.Forms.Cursors.Default
        Me.DL_exit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.DL_exit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DL_exit.Location = New System.Drawing.Point(308, 216)
        Me.DL_exit.Margin = New System.Windows.Forms.Padding(2)
        Me.DL_exit.Name = "DL_exit"
        Me.DL_exit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DL_exit.Size = New System.Drawing.Size(91, 31)
        Me.DL_exit.TabIndex = 27
        Me.DL_exit.Text = "取消"
        Me.DL_exit.UseVisualStyleBackColor = False
        '
        'MainForm2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.YL_Exit
        Me.ClientSize = New System.Drawing.Size(430, 295)
        Me.Controls.Add(Me.TabControl1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "分栏换行"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.YL_LastH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YL_StartH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PerPageRowsSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnCountSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SectionCountSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupThree.ResumeLayout(False)
        Me.GroupThree.PerformLayout()
        CType(Me.RowLimitUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupTwo.ResumeLayout(False)
        Me.GroupTwo.PerformLayout()
        CType(Me.SecondSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FirstSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RangeGroup.ResumeLayout(False)
        Me.RangeGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private _components As System.ComponentModel.IContainer
    Public WithEvents YL_TYBT As System.Windows.Forms.Button
    Public WithEvents YL_Exit As System.Windows.Forms.Button
    Public WithEvents FlButton As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents YL_LastH As System.Windows.Forms.NumericUpDown
    Public WithEvents YL_StartH As System.Windows.Forms.NumericUpDown
    Public WithEvents PerPageRowsSpin As System.Windows.Forms.NumericUpDown
    Public WithEvents ColumnCountSpin As System.Windows.Forms.NumericUpDown
    Public WithEvents SectionCountSpin As System.Windows.Forms.NumericUpDown
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents YL_新增工作表 As System.Windows.Forms.CheckBox
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents PrintTitleCheck As System.Windows.Forms.CheckBox
    Public WithEvents YL_分页符 As System.Windows.Forms.CheckBox
    Public WithEvents FitToWidthCheck As System.Windows.Forms.CheckBox
    Public WithEvents YL_每页独立表头 As System.Windows.Forms.CheckBox
    Public WithEvents YL_清除公式 As System.Windows.Forms.CheckBox
    Public WithEvents YL_链接方式 As System.Windows.Forms.CheckBox
    Public WithEvents CutModeCheck As System.Windows.Forms.CheckBox
    Private WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents YL_Help As System.Windows.Forms.Button
    Public WithEvents DL_Help As System.Windows.Forms.Button
    Public WithEvents TabControl1 As System.Windows.Forms.TabControl
    Public WithEvents TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents GroupThree As System.Windows.Forms.GroupBox
    Public WithEvents RowLimitUpDown As System.Windows.Forms.NumericUpDown
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents ReplaceCheck As System.Windows.Forms.CheckBox
    Public WithEvents GroupTwo As System.Windows.Forms.GroupBox
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents SecondSpin As System.Windows.Forms.NumericUpDown
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents FirstSpin As System.Windows.Forms.NumericUpDown
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents RangeGroup As System.Windows.Forms.GroupBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents RangeTextBox As System.Windows.Forms.TextBox
    Public WithEvents DL_QYselect As System.Windows.Forms.Button
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents DlRunButton As System.Windows.Forms.Button
    Public WithEvents DlOkButton As System.Windows.Forms.Button
    Public WithEvents DL_exit As System.Windows.Forms.Button
End Class
