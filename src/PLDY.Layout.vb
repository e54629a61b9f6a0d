Imports ExcelTools

Partial Public Class PLDY
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.FileMask_Box = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Search_Subdir = New System.Windows.Forms.CheckBox()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.FileGrid = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.上移 = New System.Windows.Forms.Button()
        Me.下移 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button3 = New System.Windows.Forms.Button()
        Me.全部清除 = New System.Windows.Forms.Button()
        Me.清除 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ShowHeaderCheckBox = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.cPrint = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.ShowGridCheckBox = New System.Windows.Forms.CheckBox()
        Me.FitToWidthOption = New System.Windows.Forms.RadioButton()
        Me.FitToPageOption = New System.Windows.Forms.RadioButton()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Option4 = New System.Windows.Forms.RadioButton()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Option3 = New System.Windows.Forms.RadioButton()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Option2 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Option1 = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.PrintAllPage = New System.Windows.Forms.RadioButton()
        Me.PrintSomePage = New System.Windows.Forms.RadioButton()
        Me.StartPage = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.EndPage = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.FileGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.StartPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EndPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.FileMask_Box)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(1, -5)
        Me.GroupBox1.Name = ResourceLoader.StringResources.MNqA3mNKj59(2296)
        Me.GroupBox1.Size = New System.Drawing.Size(680, 80)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'FileMask_Box
        '
        Me.FileMask_Box.Location = New System.Drawing.Point(157, 57)
        Me.FileMask_Box.Multiline = True
        Me.FileMask_Box.Name = ResourceLoader.StringResources.MNqA3mNKj59(131148)
        Me.FileMask_Box.Size = New System.Drawing.Size(229, 19)
        Me.FileMask_Box.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.FileMask_Box, ResourceLoader.StringResources.MNqA3mNKj59(131176))
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(11, 58)
        Me.Label3.Name = ResourceLoader.StringResources.MNqA3mNKj59(2462)
        Me.Label3.Size = New System.Drawing.Size(167, 21)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = CStr(GetResourceString(131258))
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(398, 60)
        Me.Label1.Name = CStr(GetResourceString(2524))
        Me.Label1.Size = New System.Drawing.Size(257, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = CStr(GetResourceString(131286))
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Search_Subdir)
        Me.GroupBox2.Controls.Add(Me.Command3)
        Me.GroupBox2.Controls.Add(Me.LinkLabel1)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 13)
        Me.GroupBox2.Name = ResourceLoader.StringResources.MNqA3mNKj59(2548)
        Me.GroupBox2.Size = New System.Drawing.Size(670, 39)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = CStr(GetResourceString(131334))
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(29, 19)
        Me.Label4.Name = ResourceLoader.StringResources.MNqA3mNKj59(2698)
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = ResourceLoader.StringResources.MNqA3mNKj59(131356)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(319, 17)
        Me.Label5.Name = CStr(GetResourceString(3026))
        Me.Label5.Size = New System.Drawing.Size(89, 12)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = ResourceLoader.StringResources.MNqA3mNKj59(131370)
        '
        'Search_Subdir
        '
        Me.Search_Subdir.AutoSize = True
        Me.Search_Subdir.Checked = True
        Me.Search_Subdir.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Search_Subdir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Search_Subdir.Location = New System.Drawing.Point(420, 17)
        Me.Search_Subdir.Name = CStr(GetResourceString(131388))
        Me.Search_Subdir.Size = New System.Drawing.Size(72, 16)
        Me.Search_Subdir.TabIndex = 18
        Me.Search_Subdir.Text = CStr(GetResourceString(131418))
        Me.ToolTip1.SetToolTip(Me.Search_Subdir, CStr(GetResourceString(131430)))
        Me.Search_Subdir.UseVisualStyleBackColor = True
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Command3.Font = New System.Drawing.Font(CStr(GetResourceString(2690)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(498, 13)
        Me.Command3.Name = ResourceLoader.StringResources.MNqA3mNKj59(20000)
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.Size = New System.Drawing.Size(65, 25)
        Me.Command3.TabIndex = 17
        Me.Command3.Text = ResourceLoader.StringResources.MNqA3mNKj59(131524)
        Me.ToolTip1.SetToolTip(Me.Command3, CStr(GetResourceString(131540)))
        Me.Command3.UseVisualStyleBackColor = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel1.Location = New System.Drawing.Point(103, 19)
        Me.LinkLabel1.Name = CStr(GetResourceString(2990))
        Me.LinkLabel1.Size = New System.Drawing.Size(137, 12)
        Me.LinkLabel1.TabIndex = 0
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = CStr(GetResourceString(131636))
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, CStr(GetResourceString(131662)))
        '
        'FileGrid
        '
        Me.FileGrid.AllowDrop = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font(ResourceLoader.StringResources.MNqA3mNKj59(2690), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FileGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.FileGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FileGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font(ResourceLoader.StringResources.MNqA3mNKj59(2690), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FileGrid.DefaultCellStyle = DataGridViewCellStyle2
        Me.FileGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.FileGrid.Location = New System.Drawing.Point(1, 77)
        Me.FileGrid.Name = ResourceLoader.StringResources.MNqA3mNKj59(131730)
        Me.FileGrid.ReadOnly = True
        Me.FileGrid.RightToLeft = System.Windows.Forms.RightToLeft.No
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font(ResourceLoader.StringResources.MNqA3mNKj59(2690), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FileGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.FileGrid.RowHeadersWidth = 20
        Me.FileGrid.RowTemplate.Height = 23
        Me.FileGrid.Size = New System.Drawing.Size(655, 249)
        Me.FileGrid.TabIndex = 3
        '
        'Column1
        '
        Me.Column1.HeaderText = ResourceLoader.StringResources.MNqA3mNKj59(131738)
        Me.Column1.Name = CStr(GetResourceString(131750))
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 200
        '
        'Column2
        '
        Me.Column2.HeaderText = CStr(GetResourceString(37556))
        Me.Column2.Name = ResourceLoader.StringResources.MNqA3mNKj59(131768)
        Me.Column2.ReadOnly = True
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column2.Width = 433
        '
        '上移
        '
        Me.上移.Cursor = System.Windows.Forms.Cursors.Hand
        Me.上移.Location = New System.Drawing.Point(660, 94)
        Me.上移.Name = CStr(GetResourceString(131786))
        Me.上移.Size = New System.Drawing.Size(21, 23)
        Me.上移.TabIndex = 4
        Me.上移.Text = CStr(GetResourceString(131794))
        Me.ToolTip1.SetToolTip(Me.上移, CStr(GetResourceString(131800)))
        Me.上移.UseVisualStyleBackColor = True
        '
        '下移
        '
        Me.下移.Cursor = System.Windows.Forms.Cursors.Hand
        Me.下移.Location = New System.Drawing.Point(660, 123)
        Me.下移.Name = CStr(GetResourceString(131860))
        Me.下移.Size = New System.Drawing.Size(21, 23)
        Me.下移.TabIndex = 5
        Me.下移.Text = CStr(GetResourceString(131868))
        Me.ToolTip1.SetToolTip(Me.下移, ResourceLoader.StringResources.MNqA3mNKj59(131874))
        Me.下移.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 100
        Me.ToolTip1.AutoPopDelay = 20000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 20
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = ResourceLoader.StringResources.MNqA3mNKj59(131930)
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Location = New System.Drawing.Point(152, 536)
        Me.Button3.Name = CStr(GetResourceString(2820))
        Me.Button3.Size = New System.Drawing.Size(105, 23)
        Me.Button3.TabIndex = 8
        Me.Button3.Text = CStr(GetResourceString(131944))
        Me.ToolTip1.SetToolTip(Me.Button3, CStr(GetResourceString(131964)))
        Me.Button3.UseVisualStyleBackColor = True
        '
        '全部清除
        '
        Me.全部清除.Cursor = System.Windows.Forms.Cursors.Hand
        Me.全部清除.Location = New System.Drawing.Point(660, 228)
        Me.全部清除.Name = ResourceLoader.StringResources.MNqA3mNKj59(131980)
        Me.全部清除.Size = New System.Drawing.Size(21, 73)
        Me.全部清除.TabIndex = 6
        Me.全部清除.Text = CStr(GetResourceString(131980))
        Me.ToolTip1.SetToolTip(Me.全部清除, CStr(GetResourceString(131992)))
        Me.全部清除.UseVisualStyleBackColor = True
        '
        '清除
        '
        Me.清除.Cursor = System.Windows.Forms.Cursors.Hand
        Me.清除.Location = New System.Drawing.Point(660, 168)
        Me.清除.Name = ResourceLoader.StringResources.MNqA3mNKj59(132060)
        Me.清除.Size = New System.Drawing.Size(21, 43)
        Me.清除.TabIndex = 7
        Me.清除.Text = ResourceLoader.StringResources.MNqA3mNKj59(132060)
        Me.ToolTip1.SetToolTip(Me.清除, ResourceLoader.StringResources.MNqA3mNKj59(132068))
        Me.清除.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button4.Location = New System.Drawing.Point(551, 536)
        Me.Button4.Name = CStr(GetResourceString(6742))
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 9
        Me.Button4.Text = ResourceLoader.StringResources.MNqA3mNKj59(2838)
        Me.ToolTip1.SetToolTip(Me.Button4, ResourceLoader.StringResources.MNqA3mNKj59(65164))
        Me.Button4.UseVisualStyleBackColor = True
        '
        'ShowHeaderCheckBox
        '
        Me.ShowHeaderCheckBox.AutoSize = True
        Me.ShowHeaderCheckBox.Checked = True
        Me.ShowHeaderCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowHeaderCheckBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ShowHeaderCheckBox.Location = New System.Drawing.Point(604, 21)
        Me.ShowHeaderCheckBox.Name = ResourceLoader.StringResources.MNqA3mNKj59(177026)
        Me.ShowHeaderCheckBox.Size = New System.Drawing.Size(72, 16)
        Me.ShowHeaderCheckBox.TabIndex = 36
        Me.ShowHeaderCheckBox.Text = ResourceLoader.StringResources.MNqA3mNKj59(177034)
        Me.ToolTip1.SetToolTip(Me.ShowHeaderCheckBox, ResourceLoader.StringResources.MNqA3mNKj59(177046))
        Me.ShowHeaderCheckBox.UseVisualStyleBackColor = True
        Me.ShowHeaderCheckBox.Visible = False
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(458, 536)
        Me.Button1.Name = CStr(GetResourceString(2752))
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = CStr(GetResourceString(2804))
        Me.ToolTip1.SetToolTip(Me.Button1, ResourceLoader.StringResources.MNqA3mNKj59(52472))
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Location = New System.Drawing.Point(282, 536)
        Me.Button2.Name = ResourceLoader.StringResources.MNqA3mNKj59(2786)
        Me.Button2.Size = New System.Drawing.Size(137, 23)
        Me.Button2.TabIndex = 14
        Me.Button2.Text = ResourceLoader.StringResources.MNqA3mNKj59(132140)
        Me.ToolTip1.SetToolTip(Me.Button2, ResourceLoader.StringResources.MNqA3mNKj59(177152))
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.Location = New System.Drawing.Point(35, 536)
        Me.Button5.Name = CStr(GetResourceString(7022))
        Me.Button5.Size = New System.Drawing.Size(105, 23)
        Me.Button5.TabIndex = 16
        Me.Button5.Text = CStr(GetResourceString(177310))
        Me.ToolTip1.SetToolTip(Me.Button5, ResourceLoader.StringResources.MNqA3mNKj59(177330))
        Me.Button5.UseVisualStyleBackColor = True
        '
        'cPrint
        '
        Me.cPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cPrint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cPrint.FormattingEnabled = True
        Me.cPrint.Location = New System.Drawing.Point(90, 13)
        Me.cPrint.Name = ResourceLoader.StringResources.MNqA3mNKj59(101874)
        Me.cPrint.Size = New System.Drawing.Size(244, 20)
        Me.cPrint.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cPrint, ResourceLoader.StringResources.MNqA3mNKj59(101890))
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NumericUpDown2.Location = New System.Drawing.Point(90, 42)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown2.Name = ResourceLoader.StringResources.MNqA3mNKj59(20174)
        Me.NumericUpDown2.Size = New System.Drawing.Size(47, 21)
        Me.NumericUpDown2.TabIndex = 3
        Me.NumericUpDown2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown2, ResourceLoader.StringResources.MNqA3mNKj59(132334))
        Me.NumericUpDown2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ShowGridCheckBox
        '
        Me.ShowGridCheckBox.AutoSize = True
        Me.ShowGridCheckBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ShowGridCheckBox.Location = New System.Drawing.Point(368, 17)
        Me.ShowGridCheckBox.Name = CStr(GetResourceString(177350))
        Me.ShowGridCheckBox.Size = New System.Drawing.Size(72, 16)
        Me.ShowGridCheckBox.TabIndex = 4
        Me.ShowGridCheckBox.Text = ResourceLoader.StringResources.MNqA3mNKj59(177362)
        Me.ToolTip1.SetToolTip(Me.ShowGridCheckBox, CStr(GetResourceString(177374)))
        Me.ShowGridCheckBox.UseVisualStyleBackColor = True
        '
        'FitToWidthOption
        '
        Me.FitToWidthOption.AutoSize = True
        Me.FitToWidthOption.Location = New System.Drawing.Point(426, 43)
        Me.FitToWidthOption.Name = CStr(GetResourceString(132986))
        Me.FitToWidthOption.Size = New System.Drawing.Size(239, 16)
        Me.FitToWidthOption.TabIndex = 19
        Me.FitToWidthOption.Text = ResourceLoader.StringResources.MNqA3mNKj59(132998)
        Me.ToolTip1.SetToolTip(Me.FitToWidthOption, ResourceLoader.StringResources.MNqA3mNKj59(132998))
        Me.FitToWidthOption.UseVisualStyleBackColor = True
        '
        'FitToPageOption
        '
        Me.FitToPageOption.AutoSize = True
        Me.FitToPageOption.Checked = True
        Me.FitToPageOption.Location = New System.Drawing.Point(151, 44)
        Me.FitToPageOption.Name = ResourceLoader.StringResources.MNqA3mNKj59(132936)
        Me.FitToPageOption.Size = New System.Drawing.Size(227, 16)
        Me.FitToPageOption.TabIndex = 18
        Me.FitToPageOption.TabStop = True
        Me.FitToPageOption.Text = CStr(GetResourceString(132948))
        Me.ToolTip1.SetToolTip(Me.FitToPageOption, ResourceLoader.StringResources.MNqA3mNKj59(132948))
        Me.FitToPageOption.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(435, 330)
        Me.Label2.Name = ResourceLoader.StringResources.MNqA3mNKj59(2496)
        Me.Label2.Size = New System.Drawing.Size(221, 12)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = CStr(GetResourceString(133252))
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBox1)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Option4)
        Me.GroupBox3.Controls.Add(Me.ShowHeaderCheckBox)
        Me.GroupBox3.Controls.Add(Me.Text2)
        Me.GroupBox3.Controls.Add(Me.Option3)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox3.Controls.Add(Me.Option2)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Option1)
        Me.GroupBox3.Location = New System.Drawing.Point(1, 338)
        Me.GroupBox3.Name = ResourceLoader.StringResources.MNqA3mNKj59(2854)
        Me.GroupBox3.Size = New System.Drawing.Size(680, 68)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = ResourceLoader.StringResources.MNqA3mNKj59(177408)
        '
        'TextBox1
        '
        Me.TextBox1.AllowDrop = True
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox1.Location = New System.Drawing.Point(109, 42)
        Me.TextBox1.MaxLength = 0
        Me.TextBox1.Name = ResourceLoader.StringResources.MNqA3mNKj59(17340)
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox1.Size = New System.Drawing.Size(195, 21)
        Me.TextBox1.TabIndex = 39
        Me.TextBox1.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(310, 48)
        Me.Label10.Name = CStr(GetResourceString(30396))
        Me.Label10.Size = New System.Drawing.Size(281, 12)
        Me.Label10.TabIndex = 38
        Me.Label10.Text = CStr(GetResourceString(177442))
        '
        'Option4
        '
        Me.Option4.BackColor = System.Drawing.SystemColors.Control
        Me.Option4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Option4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option4.Location = New System.Drawing.Point(6, 42)
        Me.Option4.Name = ResourceLoader.StringResources.MNqA3mNKj59(156582)
        Me.Option4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option4.Size = New System.Drawing.Size(118, 24)
        Me.Option4.TabIndex = 37
        Me.Option4.TabStop = True
        Me.Option4.Text = ResourceLoader.StringResources.MNqA3mNKj59(177504)
        Me.Option4.UseVisualStyleBackColor = False
        '
        'Text2
        '
        Me.Text2.AllowDrop = True
        Me.Text2.BackColor = System.Drawing.SystemColors.Window
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.Location = New System.Drawing.Point(424, 18)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = CStr(GetResourceString(24420))
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(172, 21)
        Me.Text2.TabIndex = 35
        Me.Text2.Visible = False
        '
        'Option3
        '
        Me.Option3.BackColor = System.Drawing.SystemColors.Control
        Me.Option3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Option3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option3.Location = New System.Drawing.Point(260, 13)
        Me.Option3.Name = CStr(GetResourceString(156612))
        Me.Option3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option3.Size = New System.Drawing.Size(236, 31)
        Me.Option3.TabIndex = 34
        Me.Option3.TabStop = True
        Me.Option3.Text = ResourceLoader.StringResources.MNqA3mNKj59(177522)
        Me.Option3.UseVisualStyleBackColor = False
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NumericUpDown1.Location = New System.Drawing.Point(134, 18)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = ResourceLoader.StringResources.MNqA3mNKj59(20466)
        Me.NumericUpDown1.Size = New System.Drawing.Size(48, 21)
        Me.NumericUpDown1.TabIndex = 33
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Option2
        '
        Me.Option2.BackColor = System.Drawing.SystemColors.Control
        Me.Option2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Option2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option2.Location = New System.Drawing.Point(100, 15)
        Me.Option2.Name = ResourceLoader.StringResources.MNqA3mNKj59(177550)
        Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option2.Size = New System.Drawing.Size(59, 25)
        Me.Option2.TabIndex = 32
        Me.Option2.TabStop = True
        Me.Option2.Text = ResourceLoader.StringResources.MNqA3mNKj59(177568)
        Me.Option2.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(185, 21)
        Me.Label6.Name = CStr(GetResourceString(2570))
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(87, 18)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = ResourceLoader.StringResources.MNqA3mNKj59(177576)
        '
        'Option1
        '
        Me.Option1.BackColor = System.Drawing.SystemColors.Control
        Me.Option1.Checked = True
        Me.Option1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Option1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option1.Location = New System.Drawing.Point(6, 15)
        Me.Option1.Name = ResourceLoader.StringResources.MNqA3mNKj59(177588)
        Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option1.Size = New System.Drawing.Size(92, 25)
        Me.Option1.TabIndex = 29
        Me.Option1.TabStop = True
        Me.Option1.Text = CStr(GetResourceString(44930))
        Me.Option1.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(12, 518)
        Me.Label7.Name = CStr(GetResourceString(7160))
        Me.Label7.Size = New System.Drawing.Size(311, 12)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = ResourceLoader.StringResources.MNqA3mNKj59(177606)
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel2.Location = New System.Drawing.Point(474, 18)
        Me.LinkLabel2.Name = ResourceLoader.StringResources.MNqA3mNKj59(2954)
        Me.LinkLabel2.Size = New System.Drawing.Size(161, 12)
        Me.LinkLabel2.TabIndex = 15
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = ResourceLoader.StringResources.MNqA3mNKj59(133292)
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.FitToWidthOption)
        Me.GroupBox4.Controls.Add(Me.FitToPageOption)
        Me.GroupBox4.Controls.Add(Me.ShowGridCheckBox)
        Me.GroupBox4.Controls.Add(Me.NumericUpDown2)
        Me.GroupBox4.Controls.Add(Me.LinkLabel2)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.cPrint)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Location = New System.Drawing.Point(1, 445)
        Me.GroupBox4.Name = CStr(GetResourceString(38772))
        Me.GroupBox4.Size = New System.Drawing.Size(680, 70)
        Me.GroupBox4.TabIndex = 17
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = CStr(GetResourceString(133334))
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(26, 47)
        Me.Label9.Name = CStr(GetResourceString(6802))
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = ResourceLoader.StringResources.MNqA3mNKj59(133420)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 19)
        Me.Label8.Name = ResourceLoader.StringResources.MNqA3mNKj59(6898)
        Me.Label8.Size = New System.Drawing.Size(77, 12)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = ResourceLoader.StringResources.MNqA3mNKj59(102258)
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.EndPage)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.StartPage)
        Me.GroupBox5.Controls.Add(Me.PrintSomePage)
        Me.GroupBox5.Controls.Add(Me.PrintAllPage)
        Me.GroupBox5.Location = New System.Drawing.Point(2, 403)
        Me.GroupBox5.Name = ResourceLoader.StringResources.MNqA3mNKj59(41074)
        Me.GroupBox5.Size = New System.Drawing.Size(679, 36)
        Me.GroupBox5.TabIndex = 18
        Me.GroupBox5.TabStop = False
        '
        'PrintAllPage
        '
        Me.PrintAllPage.AutoSize = True
        Me.PrintAllPage.Checked = True
        Me.PrintAllPage.Location = New System.Drawing.Point(12, 14)
        Me.PrintAllPage.Name = ResourceLoader.StringResources.MNqA3mNKj59(177664)
        Me.PrintAllPage.Size = New System.Drawing.Size(83, 16)
        Me.PrintAllPage.TabIndex = 19
        Me.PrintAllPage.TabStop = True
        Me.PrintAllPage.Text = ResourceLoader.StringResources.MNqA3mNKj59(177692)
        Me.ToolTip1.SetToolTip(Me.PrintAllPage, ResourceLoader.StringResources.MNqA3mNKj59(177706))
        Me.PrintAllPage.UseVisualStyleBackColor = True
        '
        'PrintSomePage
        '
        Me.PrintSomePage.AutoSize = True
        Me.PrintSomePage.Location = New System.Drawing.Point(200, 14)
        Me.PrintSomePage.Name = ResourceLoader.StringResources.MNqA3mNKj59(177756)
        Me.PrintSomePage.Size = New System.Drawing.Size(119, 16)
        Me.PrintSomePage.TabIndex = 20
        Me.PrintSomePage.Text = CStr(GetResourceString(177786))
        Me.ToolTip1.SetToolTip(Me.PrintSomePage, CStr(GetResourceString(177806)))
        Me.PrintSomePage.UseVisualStyleBackColor = True
        '
        'StartPage
        '
        Me.StartPage.Location = New System.Drawing.Point(326, 11)
        Me.StartPage.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.StartPage.Name = CStr(GetResourceString(177854))
        Me.StartPage.Size = New System.Drawing.Size(59, 21)
        Me.StartPage.TabIndex = 21
        Me.StartPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.StartPage.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(394, 15)
        Me.Label11.Name = CStr(GetResourceString(29812))
        Me.Label11.Size = New System.Drawing.Size(17, 12)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = CStr(GetResourceString(52282))
        '
        'EndPage
        '
        Me.EndPage.Location = New System.Drawing.Point(417, 11)
        Me.EndPage.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.EndPage.Name = CStr(GetResourceString(177876))
        Me.EndPage.Size = New System.Drawing.Size(59, 21)
        Me.EndPage.TabIndex = 23
        Me.EndPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.EndPage.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(482, 14)
        Me.Label12.Name = ResourceLoader.StringResources.MNqA3mNKj59(30844)
        Me.Label12.Size = New System.Drawing.Size(17, 12)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = ResourceLoader.StringResources.MNqA3mNKj59(177894)
        '
        'PLDY
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button4
        Me.ClientSize = New System.Drawing.Size(684, 563)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.清除)
        Me.Controls.Add(Me.全部清除)
        Me.Controls.Add(Me.下移)
        Me.Controls.Add(Me.上移)
        Me.Controls.Add(Me.FileGrid)
        Me.Controls.Add(Me.GroupBox1)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Font = New System.Drawing.Font(CStr(GetResourceString(2690)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = CStr(GetResourceString(177900))
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = CStr(GetResourceString(177912))
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.FileGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.StartPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EndPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
