Partial Class ComparisonToolForm
    Inherits System.Windows.Forms.Form

    '注意:以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ComparisonToolForm))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.对照表 = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ThirdOptionCheckBox = New System.Windows.Forms.CheckBox()
        Me.ShowOptionCheckBox = New System.Windows.Forms.CheckBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.导出ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.增加行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.删除当前行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.清除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.普通 = New System.Windows.Forms.TabPage()
        Me.ZZ_TestTool = New System.Windows.Forms.LinkLabel()
        Me.multiLineCheckBox = New System.Windows.Forms.CheckBox()
        Me.FourthOptionCheckBox = New System.Windows.Forms.CheckBox()
        Me.SecondOptionCheckBox = New System.Windows.Forms.CheckBox()
        Me.InputTextBox = New System.Windows.Forms.TextBox()
        Me.TargetTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ShowCheckBox = New System.Windows.Forms.CheckBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.FormatComboBox = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me._components)
        Me.对照表.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.普通.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Location = New System.Drawing.Point(214, 262)
        Me.Button1.Name = ResourceLoader.StringResources.GetString(2752)
        Me.Button1.Size = New System.Drawing.Size(88, 29)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = CStr(GetResourceText(169214))
        Me.ToolTip1.SetToolTip(Me.Button1, ResourceLoader.StringResources.GetString(169230))
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(397, 262)
        Me.Button2.Name = CStr(GetResourceText(2786))
        Me.Button2.Size = New System.Drawing.Size(69, 29)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = ResourceLoader.StringResources.GetString(2838)
        Me.ToolTip1.SetToolTip(Me.Button2, ResourceLoader.StringResources.GetString(65164))
        Me.Button2.UseVisualStyleBackColor = True
        '
        '对照表
        '
        Me.对照表.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.对照表.Controls.Add(Me.PictureBox1)
        Me.对照表.Controls.Add(Me.Label4)
        Me.对照表.Controls.Add(Me.ProgressBar1)
        Me.对照表.Controls.Add(Me.ThirdOptionCheckBox)
        Me.对照表.Controls.Add(Me.ShowOptionCheckBox)
        Me.对照表.Controls.Add(Me.Button3)
        Me.对照表.Controls.Add(Me.DataGridView1)
        Me.对照表.Location = New System.Drawing.Point(4, 22)
        Me.对照表.Name = ResourceLoader.StringResources.GetString(169242)
        Me.对照表.Padding = New System.Windows.Forms.Padding(3)
        Me.对照表.Size = New System.Drawing.Size(465, 232)
        Me.对照表.TabIndex = 1
        Me.对照表.Text = ResourceLoader.StringResources.GetString(169242)
        Me.对照表.ToolTipText = ResourceLoader.StringResources.GetString(169252)
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject(ResourceLoader.StringResources.GetString(7382)), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(436, 5)
        Me.PictureBox1.Name = CStr(GetResourceText(7420))
        Me.PictureBox1.Size = New System.Drawing.Size(20, 22)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, ResourceLoader.StringResources.GetString(169272))
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 8)
        Me.Label4.Name = ResourceLoader.StringResources.GetString(2698)
        Me.Label4.Size = New System.Drawing.Size(185, 12)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = ResourceLoader.StringResources.GetString(169336)
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 222)
        Me.ProgressBar1.Name = ResourceLoader.StringResources.GetString(2662)
        Me.ProgressBar1.Size = New System.Drawing.Size(462, 8)
        Me.ProgressBar1.TabIndex = 17
        Me.ProgressBar1.Visible = False
        '
        'ThirdOptionCheckBox
        '
        Me.ThirdOptionCheckBox.AutoSize = True
        Me.ThirdOptionCheckBox.Location = New System.Drawing.Point(13, 203)
        Me.ThirdOptionCheckBox.Name = ResourceLoader.StringResources.GetString(169370)
        Me.ThirdOptionCheckBox.Size = New System.Drawing.Size(84, 16)
        Me.ThirdOptionCheckBox.TabIndex = 16
        Me.ThirdOptionCheckBox.Text = ResourceLoader.StringResources.GetString(169386)
        Me.ThirdOptionCheckBox.UseVisualStyleBackColor = True
        '
        'ShowOptionCheckBox
        '
        Me.ShowOptionCheckBox.AutoSize = True
        Me.ShowOptionCheckBox.Location = New System.Drawing.Point(13, 184)
        Me.ShowOptionCheckBox.Name = ResourceLoader.StringResources.GetString(169400)
        Me.ShowOptionCheckBox.Size = New System.Drawing.Size(396, 16)
        Me.ShowOptionCheckBox.TabIndex = 15
        Me.ShowOptionCheckBox.Text = ResourceLoader.StringResources.GetString(169416)
        Me.ShowOptionCheckBox.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Location = New System.Drawing.Point(315, 3)
        Me.Button3.Name = ResourceLoader.StringResources.GetString(2820)
        Me.Button3.Size = New System.Drawing.Size(100, 25)
        Me.Button3.TabIndex = 11
        Me.Button3.Text = CStr(GetResourceText(169484))
        Me.ToolTip1.SetToolTip(Me.Button3, CStr(GetResourceText(169506)))
        Me.Button3.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font(ResourceLoader.StringResources.GetString(2690), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font(ResourceLoader.StringResources.GetString(2690), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridView1.Location = New System.Drawing.Point(3, 31)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = CStr(GetResourceText(169576))
        Me.DataGridView1.RightToLeft = System.Windows.Forms.RightToLeft.No
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font(ResourceLoader.StringResources.GetString(2690), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.RowTemplate.Height = 23
        Me.DataGridView1.Size = New System.Drawing.Size(459, 146)
        Me.DataGridView1.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.DataGridView1, ResourceLoader.StringResources.GetString(169606))
        '
        'Column1
        '
        Me.Column1.HeaderText = ResourceLoader.StringResources.GetString(169678)
        Me.Column1.Name = CStr(GetResourceText(131750))
        Me.Column1.Width = 200
        '
        'Column2
        '
        Me.Column2.HeaderText = ResourceLoader.StringResources.GetString(169692)
        Me.Column2.Name = ResourceLoader.StringResources.GetString(131768)
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column2.Width = 220
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.保存ToolStripMenuItem, Me.导入ToolStripMenuItem, Me.导出ToolStripMenuItem, Me.ToolStripSeparator1, Me.增加行ToolStripMenuItem, Me.删除当前行ToolStripMenuItem, Me.清除ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = CStr(GetResourceText(64972))
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(137, 142)
        '
        '保存ToolStripMenuItem
        '
        Me.保存ToolStripMenuItem.Name = CStr(GetResourceText(169702))
        Me.保存ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.保存ToolStripMenuItem.Text = CStr(GetResourceText(169744))
        '
        '导入ToolStripMenuItem
        '
        Me.导入ToolStripMenuItem.Name = CStr(GetResourceText(169752))
        Me.导入ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.导入ToolStripMenuItem.Text = ResourceLoader.StringResources.GetString(169794)
        '
        '导出ToolStripMenuItem
        '
        Me.导出ToolStripMenuItem.Name = ResourceLoader.StringResources.GetString(169802)
        Me.导出ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.导出ToolStripMenuItem.Text = CStr(GetResourceText(169844))
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = ResourceLoader.StringResources.GetString(106074)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(133, 6)
        '
        '增加行ToolStripMenuItem
        '
        Me.增加行ToolStripMenuItem.Name = CStr(GetResourceText(169852))
        Me.增加行ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.增加行ToolStripMenuItem.Text = ResourceLoader.StringResources.GetString(169896)
        '
        '删除当前行ToolStripMenuItem
        '
        Me.删除当前行ToolStripMenuItem.Name = CStr(GetResourceText(169906))
        Me.删除当前行ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.删除当前行ToolStripMenuItem.Text = CStr(GetResourceText(169954))
        '
        '清除ToolStripMenuItem
        '
        Me.清除ToolStripMenuItem.Name = ResourceLoader.StringResources.GetString(169968)
        Me.清除ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.清除ToolStripMenuItem.Text = ResourceLoader.StringResources.GetString(170010)
        '
        '普通
        '
        Me.普通.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.普通.Controls.Add(Me.ZZ_TestTool)
        Me.普通.Controls.Add(Me.multiLineCheckBox)
        Me.普通.Controls.Add(Me.FourthOptionCheckBox)
        Me.普通.Controls.Add(Me.SecondOptionCheckBox)
        Me.普通.Controls.Add(Me.InputTextBox)
        Me.普通.Controls.Add(Me.TargetTextBox)
        Me.普通.Controls.Add(Me.Label1)
        Me.普通.Controls.Add(Me.GroupBox1)
        Me.普通.Controls.Add(Me.Label2)
        Me.普通.ForeColor = System.Drawing.SystemColors.ControlText
        Me.普通.Location = New System.Drawing.Point(4, 22)
        Me.普通.Name = ResourceLoader.StringResources.GetString(170024)
        Me.普通.Padding = New System.Windows.Forms.Padding(3)
        Me.普通.Size = New System.Drawing.Size(465, 232)
        Me.普通.TabIndex = 0
        Me.普通.Text = CStr(GetResourceText(170024))
        Me.ToolTip1.SetToolTip(Me.普通, "基本设置")
        '
        'ZZ_TestTool
        '
        Me.ZZ_TestTool.AutoSize = True
        Me.ZZ_TestTool.Location = New System.Drawing.Point(270, 70)
        Me.ZZ_TestTool.Name = ResourceLoader.StringResources.GetString(115346)
        Me.ZZ_TestTool.Size = New System.Drawing.Size(173, 12)
        Me.ZZ_TestTool.TabIndex = 67
        Me.ZZ_TestTool.TabStop = True
        Me.ZZ_TestTool.Text = CStr(GetResourceText(115372))
        '
        'multiLineCheckBox
        '
        Me.multiLineCheckBox.AutoSize = True
        Me.multiLineCheckBox.Enabled = False
        Me.multiLineCheckBox.Location = New System.Drawing.Point(149, 66)
        Me.multiLineCheckBox.Name = ResourceLoader.StringResources.GetString(65810)
        Me.multiLineCheckBox.Size = New System.Drawing.Size(72, 16)
        Me.multiLineCheckBox.TabIndex = 16
        Me.multiLineCheckBox.Text = CStr(GetResourceText(65848))
        Me.ToolTip1.SetToolTip(Me.multiLineCheckBox, CStr(GetResourceText(170050)))
        Me.multiLineCheckBox.UseVisualStyleBackColor = True
        '
        'FourthOptionCheckBox
        '
        Me.FourthOptionCheckBox.AutoSize = True
        Me.FourthOptionCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.FourthOptionCheckBox.Location = New System.Drawing.Point(18, 45)
        Me.FourthOptionCheckBox.Name = ResourceLoader.StringResources.GetString(170320)
        Me.FourthOptionCheckBox.Size = New System.Drawing.Size(84, 16)
        Me.FourthOptionCheckBox.TabIndex = 15
        Me.FourthOptionCheckBox.Text = ResourceLoader.StringResources.GetString(169386)
        Me.ToolTip1.SetToolTip(Me.FourthOptionCheckBox, CStr(GetResourceText(170332)))
        Me.FourthOptionCheckBox.UseVisualStyleBackColor = True
        '
        'SecondOptionCheckBox
        '
        Me.SecondOptionCheckBox.AutoSize = True
        Me.SecondOptionCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.SecondOptionCheckBox.Location = New System.Drawing.Point(123, 44)
        Me.SecondOptionCheckBox.Name = ResourceLoader.StringResources.GetString(170406)
        Me.SecondOptionCheckBox.Size = New System.Drawing.Size(336, 16)
        Me.SecondOptionCheckBox.TabIndex = 14
        Me.SecondOptionCheckBox.Text = ResourceLoader.StringResources.GetString(170420)
        Me.ToolTip1.SetToolTip(Me.SecondOptionCheckBox, CStr(GetResourceText(170420)))
        Me.SecondOptionCheckBox.UseVisualStyleBackColor = True
        '
        'InputTextBox
        '
        Me.InputTextBox.Location = New System.Drawing.Point(71, 17)
        Me.InputTextBox.Name = ResourceLoader.StringResources.GetString(170478)
        Me.InputTextBox.Size = New System.Drawing.Size(388, 21)
        Me.InputTextBox.TabIndex = 8
        '
        'TargetTextBox
        '
        Me.TargetTextBox.Location = New System.Drawing.Point(71, 93)
        Me.TargetTextBox.Name = ResourceLoader.StringResources.GetString(170486)
        Me.TargetTextBox.Size = New System.Drawing.Size(388, 21)
        Me.TargetTextBox.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 21)
        Me.Label1.Name = CStr(GetResourceText(2524))
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = CStr(GetResourceText(170494))
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ShowCheckBox)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 122)
        Me.GroupBox1.Name = ResourceLoader.StringResources.GetString(2296)
        Me.GroupBox1.Size = New System.Drawing.Size(454, 97)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ResourceLoader.StringResources.GetString(170508)
        '
        'ShowCheckBox
        '
        Me.ShowCheckBox.AutoSize = True
        Me.ShowCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.ShowCheckBox.Location = New System.Drawing.Point(30, 46)
        Me.ShowCheckBox.Name = ResourceLoader.StringResources.GetString(170522)
        Me.ShowCheckBox.Size = New System.Drawing.Size(396, 16)
        Me.ShowCheckBox.TabIndex = 2
        Me.ShowCheckBox.Text = ResourceLoader.StringResources.GetString(169416)
        Me.ShowCheckBox.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.SystemColors.Control
        Me.RadioButton2.Location = New System.Drawing.Point(8, 71)
        Me.RadioButton2.Name = ResourceLoader.StringResources.GetString(24246)
        Me.RadioButton2.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = CStr(GetResourceText(170532))
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.BackColor = System.Drawing.SystemColors.Control
        Me.RadioButton1.Location = New System.Drawing.Point(6, 24)
        Me.RadioButton1.Name = CStr(GetResourceText(24294))
        Me.RadioButton1.Size = New System.Drawing.Size(311, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = ResourceLoader.StringResources.GetString(170544)
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 96)
        Me.Label2.Name = ResourceLoader.StringResources.GetString(2496)
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = ResourceLoader.StringResources.GetString(91040)
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.普通)
        Me.TabControl1.Controls.Add(Me.对照表)
        Me.TabControl1.Location = New System.Drawing.Point(3, 2)
        Me.TabControl1.Name = CStr(GetResourceText(7320))
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(473, 258)
        Me.TabControl1.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.TabControl1, "设置更多选项")
        '
        'FormatComboBox
        '
        Me.FormatComboBox.BackColor = System.Drawing.SystemColors.Control
        Me.FormatComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FormatComboBox.FormattingEnabled = True
        Me.FormatComboBox.Items.AddRange(New Object() {ResourceLoader.StringResources.GetString(40738), ResourceLoader.StringResources.GetString(17972), GetResourceText(170654)})
        Me.FormatComboBox.Location = New System.Drawing.Point(85, 266)
        Me.FormatComboBox.Name = ResourceLoader.StringResources.GetString(115254)
        Me.FormatComboBox.Size = New System.Drawing.Size(98, 20)
        Me.FormatComboBox.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.FormatComboBox, ResourceLoader.StringResources.GetString(170668))
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 269)
        Me.Label3.Name = CStr(GetResourceText(2462))
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = ResourceLoader.StringResources.GetString(170734)
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.Control
        Me.Button4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button4.Location = New System.Drawing.Point(322, 262)
        Me.Button4.Name = CStr(GetResourceText(6742))
        Me.Button4.Size = New System.Drawing.Size(69, 29)
        Me.Button4.TabIndex = 15
        Me.Button4.Text = ResourceLoader.StringResources.GetString(2804)
        Me.ToolTip1.SetToolTip(Me.Button4, ResourceLoader.StringResources.GetString(52472))
        Me.Button4.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = ResourceLoader.StringResources.GetString(3290)
        '
        'ComparisonToolForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(479, 296)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.FormatComboBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TabControl1)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Font = New System.Drawing.Font(CStr(GetResourceText(2690)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ResourceLoader.StringResources.GetString(170748)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceLoader.StringResources.GetString(170760)
        Me.对照表.ResumeLayout(False)
        Me.对照表.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.普通.ResumeLayout(False)
        Me.普通.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
