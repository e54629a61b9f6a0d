Partial Public Class ToolboxForm35
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.CG_tQY = New System.Windows.Forms.TextBox
        Me.CG_Button4 = New System.Windows.Forms.Button
        Me.CG_CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CG_CQB = New System.Windows.Forms.CheckBox
        Me.CG_cSW = New System.Windows.Forms.CheckBox
        Me.CG_ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.CG_Tseries = New System.Windows.Forms.TextBox
        Me.CG_Button5 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.CG_RadioButton2 = New System.Windows.Forms.RadioButton
        Me.CG_RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.CG_Button1 = New System.Windows.Forms.Button
        Me.CG_Button2 = New System.Windows.Forms.Button
        Me.CG_Button3 = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.SZ_tQY = New System.Windows.Forms.TextBox
        Me.SZ_Button4 = New System.Windows.Forms.Button
        Me.SZ_CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.SZ_Button3 = New System.Windows.Forms.Button
        Me.SZ_Button2 = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.SZ_CQB = New System.Windows.Forms.CheckBox
        Me.SZ_cSW = New System.Windows.Forms.CheckBox
        Me.SZ_ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.SZ_Button1 = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.SZ_RadioButton2 = New System.Windows.Forms.RadioButton
        Me.SZ_RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Label14 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 246)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(419, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "会为标题文字自动加首行之上：   空行（1行）；空行（2行）；首行缩进填入文字；空行（2行）；空行（1行）；"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.CG_tQY)
        Me.GroupBox1.Controls.Add(Me.CG_Button4)
        Me.GroupBox1.Controls.Add(Me.CG_CheckBox2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(489, 63)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "表格编号："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(275, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 12)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "表头和序号列行数"
        '
        'CG_tQY
        '
        Me.CG_tQY.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CG_tQY.Location = New System.Drawing.Point(135, 14)
        Me.CG_tQY.Margin = New System.Windows.Forms.Padding(2)
        Me.CG_tQY.Name = "CG_tQY"
        Me.CG_tQY.ReadOnly = True
        Me.CG_tQY.Size = New System.Drawing.Size(115, 21)
        Me.CG_tQY.TabIndex = 5
        Me.CG_tQY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CG_Button4
        '
        Me.CG_Button4.Location = New System.Drawing.Point(250, 13)
        Me.CG_Button4.Margin = New System.Windows.Forms.Padding(2)
        Me.CG_Button4.Name = "CG_Button4"
        Me.CG_Button4.Size = New System.Drawing.Size(20, 22)
        Me.CG_Button4.TabIndex = 6
        Me.CG_Button4.Text = "="
        Me.CG_Button4.UseVisualStyleBackColor = True
        '
        'CG_CheckBox2
        '
        Me.CG_CheckBox2.AutoSize = True
        Me.CG_CheckBox2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CG_CheckBox2.ForeColor = System.Drawing.Color.Red
        Me.CG_CheckBox2.Location = New System.Drawing.Point(12, 42)
        Me.CG_CheckBox2.Name = "CG_CheckBox2"
        Me.CG_CheckBox2.Size = New System.Drawing.Size(434, 16)
        Me.CG_CheckBox2.TabIndex = 3
        Me.CG_CheckBox2.Text = "单元格所含的文字会覆盖数字，如果合并的单元格中存在数字和文字。"
        Me.CG_CheckBox2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "x.x                 x.x.x"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CG_CQB)
        Me.GroupBox2.Controls.Add(Me.CG_cSW)
        Me.GroupBox2.Controls.Add(Me.CG_ComboBox1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 75)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(490, 81)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "序号："
        '
        'CG_CQB
        '
        Me.CG_CQB.AutoSize = True
        Me.CG_CQB.Location = New System.Drawing.Point(180, 54)
        Me.CG_CQB.Name = "CG_CQB"
        Me.CG_CQB.Size = New System.Drawing.Size(132, 16)
        Me.CG_CQB.TabIndex = 11
        Me.CG_CQB.Text = ""
        Me.CG_CQB.UseVisualStyleBackColor = True
        '
        'CG_cSW
        '
        Me.CG_cSW.AutoSize = True
        Me.CG_cSW.Checked = True
        Me.CG_cSW.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CG_cSW.Location = New System.Drawing.Point(8, 54)
        Me.CG_cSW.Name = "CG_cSW"
        Me.CG_cSW.Size = New System.Drawing.Size(132, 16)
        Me.CG_cSW.TabIndex = 10
        Me.CG_cSW.Text = ""
        Me.CG_cSW.UseVisualStyleBackColor = True
        '
        'CG_ComboBox1
        '
        Me.CG_ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CG_ComboBox1.FormattingEnabled = True
        Me.CG_ComboBox1.Location = New System.Drawing.Point(180, 20)
        Me.CG_ComboBox1.Name = "CG_ComboBox1"
        Me.CG_ComboBox1.Size = New System.Drawing.Size(135, 20)
        Me.CG_ComboBox1.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "模板包含的单元格："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(320, 167)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(155, 12)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = ", 表示内容是无序号"
        '
        'CG_Tseries
        '
        Me.CG_Tseries.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CG_Tseries.Location = New System.Drawing.Point(180, 164)
        Me.CG_Tseries.Margin = New System.Windows.Forms.Padding(2)
        Me.CG_Tseries.Name = "CG_Tseries"
        Me.CG_Tseries.ReadOnly = True
        Me.CG_Tseries.Size = New System.Drawing.Size(115, 21)
        Me.CG_Tseries.TabIndex = 7
        Me.CG_Tseries.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CG_Button5
        '
        Me.CG_Button5.Location = New System.Drawing.Point(295, 163)
        Me.CG_Button5.Margin = New System.Windows.Forms.Padding(2)
        Me.CG_Button5.Name = "CG_Button5"
        Me.CG_Button5.Size = New System.Drawing.Size(20, 22)
        Me.CG_Button5.TabIndex = 8
        Me.CG_Button5.Text = "="
        Me.CG_Button5.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(155, 12)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "有序列，"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CG_RadioButton2)
        Me.GroupBox3.Controls.Add(Me.CG_RadioButton1)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 190)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(489, 43)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        '
        'CG_RadioButton2
        '
        Me.CG_RadioButton2.AutoSize = True
        Me.CG_RadioButton2.Location = New System.Drawing.Point(346, 15)
        Me.CG_RadioButton2.Name = "CG_RadioButton2"
        Me.CG_RadioButton2.Size = New System.Drawing.Size(47, 16)
        Me.CG_RadioButton2.TabIndex = 6
        Me.CG_RadioButton2.Text = "大于"
        Me.CG_RadioButton2.UseVisualStyleBackColor = True
        '
        'CG_RadioButton1
        '
        Me.CG_RadioButton1.AutoSize = True
        Me.CG_RadioButton1.Checked = True
        Me.CG_RadioButton1.Location = New System.Drawing.Point(244, 17)
        Me.CG_RadioButton1.Name = "CG_RadioButton1"
        Me.CG_RadioButton1.Size = New System.Drawing.Size(47, 16)
        Me.CG_RadioButton1.TabIndex = 5
        Me.CG_RadioButton1.TabStop = True
        Me.CG_RadioButton1.Text = "小于"
        Me.CG_RadioButton1.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(179, 12)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "自动识别是无序号还是有序号"
        '
        'CG_Button1
        '
        Me.CG_Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CG_Button1.Location = New System.Drawing.Point(353, 271)
        Me.CG_Button1.Name = "CG_Button1"
        Me.CG_Button1.Size = New System.Drawing.Size(95, 30)
        Me.CG_Button1.TabIndex = 4
        Me.CG_Button1.Text = "创建模板"
        Me.CG_Button1.UseVisualStyleBackColor = True
        '
        'CG_Button2
        '
        Me.CG_Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CG_Button2.Location = New System.Drawing.Point(240, 271)
        Me.CG_Button2.Name = "CG_Button2"
        Me.CG_Button2.Size = New System.Drawing.Size(95, 30)
        Me.CG_Button2.TabIndex = 5
        Me.CG_Button2.Text = "记录修改"
        Me.CG_Button2.UseVisualStyleBackColor = True
        '
        'CG_Button3
        '
        Me.CG_Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CG_Button3.Location = New System.Drawing.Point(65, 271)
        Me.CG_Button3.Name = "CG_Button3"
        Me.CG_Button3.Size = New System.Drawing.Size(95, 30)
        Me.CG_Button3.TabIndex = 6
        Me.CG_Button3.Text = "放弃修改"
        Me.CG_Button3.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ItemSize = New System.Drawing.Size(60, 25)
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(508, 341)
        Me.TabControl1.TabIndex = 9
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.CG_Button3)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.CG_Button2)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.CG_Button1)
        Me.TabPage1.Controls.Add(Me.CG_Button5)
        Me.TabPage1.Controls.Add(Me.CG_Tseries)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(500, 308)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "开标仪表"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.SZ_Button3)
        Me.TabPage2.Controls.Add(Me.SZ_Button2)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.SZ_Button1)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(500, 308)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "盖封面"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(12, 216)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(473, 12)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "右键菜单中对应的““一级名称””的值，工作簿将自动使用此任务编辑器创建任务"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.SZ_tQY)
        Me.GroupBox4.Controls.Add(Me.SZ_Button4)
        Me.GroupBox4.Controls.Add(Me.SZ_CheckBox2)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(489, 63)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "表格编号："
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(275, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 12)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "表头和序号列行数"
        '
        'SZ_tQY
        '
        Me.SZ_tQY.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SZ_tQY.Location = New System.Drawing.Point(135, 14)
        Me.SZ_tQY.Margin = New System.Windows.Forms.Padding(2)
        Me.SZ_tQY.Name = "SZ_tQY"
        Me.SZ_tQY.ReadOnly = True
        Me.SZ_tQY.Size = New System.Drawing.Size(115, 21)
        Me.SZ_tQY.TabIndex = 5
        Me.SZ_tQY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SZ_Button4
        '
        Me.SZ_Button4.Location = New System.Drawing.Point(250, 13)
        Me.SZ_Button4.Margin = New System.Windows.Forms.Padding(2)
        Me.SZ_Button4.Name = "SZ_Button4"
        Me.SZ_Button4.Size = New System.Drawing.Size(20, 22)
        Me.SZ_Button4.TabIndex = 6
        Me.SZ_Button4.Text = "="
        Me.SZ_Button4.UseVisualStyleBackColor = True
        '
        'SZ_CheckBox2
        '
        Me.SZ_CheckBox2.AutoSize = True
        Me.SZ_CheckBox2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SZ_CheckBox2.ForeColor = System.Drawing.Color.Red
        Me.SZ_CheckBox2.Location = New System.Drawing.Point(12, 42)
        Me.SZ_CheckBox2.Name = "SZ_CheckBox2"
        Me.SZ_CheckBox2.Size = New System.Drawing.Size(434, 16)
        Me.SZ_CheckBox2.TabIndex = 3
        Me.SZ_CheckBox2.Text = "单元格所含的文字会覆盖数字，如果合并的单元格中存在数字和文字。"
        Me.SZ_CheckBox2.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(125, 12)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "x.x                 x.x.x"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 240)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(401, 12)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "会自动为序号列编写序号公式，表格编号““Tp-右键菜单名_序号””(去除空格和非法字符)"
        '
        'SZ_Button3
        '
        Me.SZ_Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.SZ_Button3.Location = New System.Drawing.Point(65, 271)
        Me.SZ_Button3.Name = "SZ_Button3"
        Me.SZ_Button3.Size = New System.Drawing.Size(95, 30)
        Me.SZ_Button3.TabIndex = 16
        Me.SZ_Button3.Text = "放弃修改"
        Me.SZ_Button3.UseVisualStyleBackColor = True
        '
        'SZ_Button2
        '
        Me.SZ_Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.SZ_Button2.Location = New System.Drawing.Point(240, 271)
        Me.SZ_Button2.Name = "SZ_Button2"
        Me.SZ_Button2.Size = New System.Drawing.Size(95, 30)
        Me.SZ_Button2.TabIndex = 15
        Me.SZ_Button2.Text = "记录修改"
        Me.SZ_Button2.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.SZ_CQB)
        Me.GroupBox5.Controls.Add(Me.SZ_cSW)
        Me.GroupBox5.Controls.Add(Me.SZ_ComboBox1)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 75)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(490, 81)
        Me.GroupBox5.TabIndex = 11
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "序号："
        '
        'SZ_CQB
        '
        Me.SZ_CQB.AutoSize = True
        Me.SZ_CQB.Location = New System.Drawing.Point(180, 54)
        Me.SZ_CQB.Name = "SZ_CQB"
        Me.SZ_CQB.Size = New System.Drawing.Size(132, 16)
        Me.SZ_CQB.TabIndex = 11
        Me.SZ_CQB.Text = ""
        Me.SZ_CQB.UseVisualStyleBackColor = True
        '
        'SZ_cSW
        '
        Me.SZ_cSW.AutoSize = True
        Me.SZ_cSW.Checked = True
        Me.SZ_cSW.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SZ_cSW.Location = New System.Drawing.Point(8, 54)
        Me.SZ_cSW.Name = "SZ_cSW"
        Me.SZ_cSW.Size = New System.Drawing.Size(132, 16)
        Me.SZ_cSW.TabIndex = 10
        Me.SZ_cSW.Text = ""
        Me.SZ_cSW.UseVisualStyleBackColor = True
        '
        'SZ_ComboBox1
        '
        Me.SZ_ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SZ_ComboBox1.FormattingEnabled = True
        Me.SZ_ComboBox1.Location = New System.Drawing.Point(180, 20)
        Me.SZ_ComboBox1.Name = "SZ_ComboBox1"
        Me.SZ_ComboBox1.Size = New System.Drawing.Size(135, 20)
        Me.SZ_ComboBox1.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 28)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(113, 12)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "模板包含的单元格："
        '
        'SZ_Button1
        '
        Me.SZ_Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.SZ_Button1.Location = New System.Drawing.Point(353, 271)
        Me.SZ_Button1.Name = "SZ_Button1"
        Me.SZ_Button1.Size = New System.Drawing.Size(95, 30)
        Me.SZ_Button1.TabIndex = 14
        Me.SZ_Button1.Text = "创建模板"
        Me.SZ_Button1.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.SZ_RadioButton2)
        Me.GroupBox6.Controls.Add(Me.SZ_RadioButton1)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Location = New System.Drawing.Point(7, 162)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(489, 42)
        Me.GroupBox6.TabIndex = 13
        Me.GroupBox6.TabStop = False
        '
        'SZ_RadioButton2
        '
        Me.SZ_RadioButton2.AutoSize = True
        Me.SZ_RadioButton2.Location = New System.Drawing.Point(281, 17)
        Me.SZ_RadioButton2.Name = "SZ_RadioButton2"
        Me.SZ_RadioButton2.Size = New System.Drawing.Size(47, 16)
        Me.SZ_RadioButton2.TabIndex = 6
        Me.SZ_RadioButton2.Text = "大于"
        Me.SZ_RadioButton2.UseVisualStyleBackColor = True
        '
        'SZ_RadioButton1
        '
        Me.SZ_RadioButton1.AutoSize = True
        Me.SZ_RadioButton1.Checked = True
        Me.SZ_RadioButton1.Location = New System.Drawing.Point(179, 17)
        Me.SZ_RadioButton1.Name = "SZ_RadioButton1"
        Me.SZ_RadioButton1.Size = New System.Drawing.Size(47, 16)
        Me.SZ_RadioButton1.TabIndex = 5
        Me.SZ_RadioButton1.TabStop = True
        Me.SZ_RadioButton1.Text = "小于"
        Me.SZ_RadioButton1.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(74, 21)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 12)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "批注栏：  "
        '
        'ZDYPX
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CG_Button1
        Me.ClientSize = New System.Drawing.Size(513, 349)
        Me.Controls.Add(Me.TabControl1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ZDYPX"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "INITSQLN"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
