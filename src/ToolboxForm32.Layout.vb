Partial Public Class ToolboxForm32
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me._components)
        Me.Combo3 = New System.Windows.Forms.ComboBox()
        Me.Combo2 = New System.Windows.Forms.ComboBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ZDY_Button4 = New System.Windows.Forms.Button()
        Me.ZDY_Button3 = New System.Windows.Forms.Button()
        Me.ZDY_Button2 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ZDY_Tseries = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ZDY_N1 = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ZDY_Button5 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ZDY_R2 = New System.Windows.Forms.RadioButton()
        Me.ZDY_R1 = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ZDY_Combo1 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Frame1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.ZDY_N1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Combo3
        '
        Me.Combo3.BackColor = System.Drawing.SystemColors.Window
        Me.Combo3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo3.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.Combo3.Location = New System.Drawing.Point(105, 66)
        Me.Combo3.Margin = New System.Windows.Forms.Padding(2)
        Me.Combo3.Name = "Combo3"
        Me.Combo3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo3.Size = New System.Drawing.Size(57, 20)
        Me.Combo3.TabIndex = 22
        Me.Combo3.Text = "2"
        '
        'Combo2
        '
        Me.Combo2.BackColor = System.Drawing.SystemColors.Window
        Me.Combo2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Combo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo2.Location = New System.Drawing.Point(15, 290)
        Me.Combo2.Margin = New System.Windows.Forms.Padding(2)
        Me.Combo2.Name = "Combo2"
        Me.Combo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo2.Size = New System.Drawing.Size(191, 20)
        Me.Combo2.TabIndex = 19
        '
        'Frame1
        '
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Controls.Add(Me.Check1)
        Me.Frame1.Controls.Add(Me.Combo1)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Location = New System.Drawing.Point(10, 6)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(307, 48)
        Me.Frame1.TabIndex = 18
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Frame1"
        '
        'Check1
        '
        Me.Check1.AutoSize = True
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Checked = True
        Me.Check1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Location = New System.Drawing.Point(171, 21)
        Me.Check1.Margin = New System.Windows.Forms.Padding(2)
        Me.Check1.Name = "Check1"
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check1.Size = New System.Drawing.Size(108, 16)
        Me.Check1.TabIndex = 11
        Me.Check1.Text = "标准 △ 图类型"
        Me.Check1.UseVisualStyleBackColor = False
        '
        'Combo1
        '
        Me.Combo1.BackColor = System.Drawing.SystemColors.Window
        Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.Items.AddRange(New Object() {"页脚自动提取", "页眉自动提取", "文件名自动提取"})
        Me.Combo1.Location = New System.Drawing.Point(12, 19)
        Me.Combo1.Margin = New System.Windows.Forms.Padding(2)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo1.Size = New System.Drawing.Size(140, 20)
        Me.Combo1.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Location = New System.Drawing.Point(2, 12)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(57, 15)
        Me.Label1.TabIndex = 5
        '
        'Command3
        '
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Location = New System.Drawing.Point(232, 163)
        Me.Command3.Margin = New System.Windows.Forms.Padding(2)
        Me.Command3.Name = "Command3"
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.Size = New System.Drawing.Size(85, 30)
        Me.Command3.TabIndex = 17
        Me.Command3.Text = "全部添加"
        Me.Command3.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Location = New System.Drawing.Point(232, 105)
        Me.Command2.Margin = New System.Windows.Forms.Padding(2)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(85, 30)
        Me.Command2.TabIndex = 16
        Me.Command2.Text = "添加"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.SystemColors.Window
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.ItemHeight = 12
        Me.List1.Location = New System.Drawing.Point(10, 91)
        Me.List1.Margin = New System.Windows.Forms.Padding(2)
        Me.List1.Name = "List1"
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Size = New System.Drawing.Size(210, 172)
        Me.List1.TabIndex = 15
        '
        'Command1
        '
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Location = New System.Drawing.Point(232, 275)
        Me.Command1.Margin = New System.Windows.Forms.Padding(2)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(83, 30)
        Me.Command1.TabIndex = 14
        Me.Command1.Text = "开始工作"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Location = New System.Drawing.Point(179, 70)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(95, 12)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Label5"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Location = New System.Drawing.Point(17, 320)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(257, 12)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "当前激活图表的数值源有多个系列的值,请选择："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Location = New System.Drawing.Point(12, 69)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(89, 12)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "原点坐标值"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Location = New System.Drawing.Point(17, 273)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(197, 12)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "开始进度"
        '
        'Button1
        '
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Location = New System.Drawing.Point(232, 220)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(85, 30)
        Me.Button1.TabIndex = 25
        Me.Button1.Text = "退出"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ItemSize = New System.Drawing.Size(60, 25)
        Me.TabControl1.Location = New System.Drawing.Point(4, 4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(336, 376)
        Me.TabControl1.TabIndex = 26
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.Combo3)
        Me.TabPage1.Controls.Add(Me.Frame1)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.Command3)
        Me.TabPage1.Controls.Add(Me.Combo2)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Command1)
        Me.TabPage1.Controls.Add(Me.List1)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Command2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(328, 343)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "曲线图"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.ProgressBar1)
        Me.TabPage2.Controls.Add(Me.ZDY_Button4)
        Me.TabPage2.Controls.Add(Me.ZDY_Button3)
        Me.TabPage2.Controls.Add(Me.ZDY_Button2)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(328, 343)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "折线图"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(6, 276)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(316, 10)
        Me.ProgressBar1.TabIndex = 34
        Me.ProgressBar1.Visible = False
        '
        'ZDY_Button4
        '
        Me.ZDY_Button4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ZDY_Button4.Cursor = System.Windows.Forms.Cursors.Default
        Me.ZDY_Button4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ZDY_Button4.BackColor = System.Drawing.SystemColors.Control
        Me.ZDY_Button4.Location = New System.Drawing.Point(212, 301)
        Me.ZDY_Button4.Margin = New System.Windows.Forms.Padding(2)
        Me.ZDY_Button4.Name = "ZDY_Button4"
        Me.ZDY_Button4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ZDY_Button4.Size = New System.Drawing.Size(85, 30)
        Me.ZDY_Button4.TabIndex = 33
        Me.ZDY_Button4.Text = "开始工作"
        Me.ZDY_Button4.UseVisualStyleBackColor = False
        '
        'ZDY_Button3
        '
        Me.ZDY_Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ZDY_Button3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ZDY_Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ZDY_Button3.BackColor = System.Drawing.SystemColors.Control
        Me.ZDY_Button3.Location = New System.Drawing.Point(119, 301)
        Me.ZDY_Button3.Margin = New System.Windows.Forms.Padding(2)
        Me.ZDY_Button3.Name = "ZDY_Button3"
        Me.ZDY_Button3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ZDY_Button3.Size = New System.Drawing.Size(85, 30)
        Me.ZDY_Button3.TabIndex = 32
        Me.ZDY_Button3.Text = "退出"
        Me.ZDY_Button3.UseVisualStyleBackColor = False
        '
        'ZDY_Button2
        '
        Me.ZDY_Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ZDY_Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ZDY_Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ZDY_Button2.BackColor = System.Drawing.SystemColors.Control
        Me.ZDY_Button2.Location = New System.Drawing.Point(21, 301)
        Me.ZDY_Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.ZDY_Button2.Name = "ZDY_Button2"
        Me.ZDY_Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ZDY_Button2.Size = New System.Drawing.Size(85, 30)
        Me.ZDY_Button2.TabIndex = 31
        Me.ZDY_Button2.Text = "全部添加"
        Me.ZDY_Button2.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.ZDY_Tseries)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.ZDY_N1)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.ZDY_Button5)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 127)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(315, 143)
        Me.GroupBox2.TabIndex = 30
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GroupBox2"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Location = New System.Drawing.Point(12, 118)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(278, 12)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "说明"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(12, 86)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(185, 12)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Label9"
        '
        'ZDY_Tseries
        '
        Me.ZDY_Tseries.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ZDY_Tseries.Location = New System.Drawing.Point(153, 63)
        Me.ZDY_Tseries.Margin = New System.Windows.Forms.Padding(2)
        Me.ZDY_Tseries.Name = "ZDY_Tseries"
        Me.ZDY_Tseries.ReadOnly = True
        Me.ZDY_Tseries.Size = New System.Drawing.Size(115, 21)
        Me.ZDY_Tseries.TabIndex = 28
        Me.ZDY_Tseries.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Location = New System.Drawing.Point(12, 30)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(65, 12)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Label7"
        '
        'ZDY_N1
        '
        Me.ZDY_N1.Location = New System.Drawing.Point(84, 26)
        Me.ZDY_N1.Maximum = New Decimal(New Integer() {1048576, 0, 0, 0})
        Me.ZDY_N1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ZDY_N1.Name = "ZDY_N1"
        Me.ZDY_N1.Size = New System.Drawing.Size(72, 21)
        Me.ZDY_N1.TabIndex = 24
        Me.ZDY_N1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ZDY_N1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(11, 67)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(131, 12)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "其他数据点"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Location = New System.Drawing.Point(161, 29)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(17, 12)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Label8"
        '
        'ZDY_Button5
        '
        Me.ZDY_Button5.Location = New System.Drawing.Point(270, 61)
        Me.ZDY_Button5.Margin = New System.Windows.Forms.Padding(2)
        Me.ZDY_Button5.Name = "ZDY_Button5"
        Me.ZDY_Button5.Size = New System.Drawing.Size(20, 22)
        Me.ZDY_Button5.TabIndex = 29
        Me.ZDY_Button5.Text = ">>"
        Me.ZDY_Button5.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Controls.Add(Me.ZDY_R2)
        Me.GroupBox1.Controls.Add(Me.ZDY_R1)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.ZDY_Combo1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Location = New System.Drawing.Point(5, 12)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(317, 106)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Frame1"
        '
        'ZDY_R2
        '
        Me.ZDY_R2.AutoSize = True
        Me.ZDY_R2.Location = New System.Drawing.Point(114, 78)
        Me.ZDY_R2.Name = "ZDY_R2"
        Me.ZDY_R2.Size = New System.Drawing.Size(167, 16)
        Me.ZDY_R2.TabIndex = 27
        Me.ZDY_R2.Text = "添加多个 YY[1]=XX{...{"
        Me.ZDY_R2.UseVisualStyleBackColor = True
        '
        'ZDY_R1
        '
        Me.ZDY_R1.AutoSize = True
        Me.ZDY_R1.Checked = True
        Me.ZDY_R1.Location = New System.Drawing.Point(12, 78)
        Me.ZDY_R1.Name = "ZDY_R1"
        Me.ZDY_R1.Size = New System.Drawing.Size(83, 16)
        Me.ZDY_R1.TabIndex = 26
        Me.ZDY_R1.TabStop = True
        Me.ZDY_R1.Text = "添加多个 YY[-1]=XX{...}"
        Me.ZDY_R1.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Location = New System.Drawing.Point(10, 57)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(89, 12)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Label12"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Location = New System.Drawing.Point(10, 28)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(89, 12)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Label0"
        '
        'ZDY_Combo1
        '
        Me.ZDY_Combo1.BackColor = System.Drawing.SystemColors.Window
        Me.ZDY_Combo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ZDY_Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ZDY_Combo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ZDY_Combo1.Items.AddRange(New Object() {"页脚自动提取", "页眉自动提取", "文件名自动提取"})
        Me.ZDY_Combo1.Location = New System.Drawing.Point(113, 24)
        Me.ZDY_Combo1.Margin = New System.Windows.Forms.Padding(2)
        Me.ZDY_Combo1.Name = "ZDY_Combo1"
        Me.ZDY_Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ZDY_Combo1.Size = New System.Drawing.Size(140, 20)
        Me.ZDY_Combo1.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Location = New System.Drawing.Point(2, 20)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(57, 15)
        Me.Label6.TabIndex = 5
        '
        'TZLCX
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(341, 382)
        Me.Controls.Add(Me.TabControl1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TZLCX"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TZLCX"
        Me.TopMost = True
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.ZDY_N1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
