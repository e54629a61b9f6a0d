Partial Class ToolboxForm11
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Group1Option2 = New System.Windows.Forms.RadioButton()
        Me.Group1Option1 = New System.Windows.Forms.RadioButton()
        Me.Group1Option3 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Group2Option2 = New System.Windows.Forms.RadioButton()
        Me.Group2Option1 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SecondTextBox = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.FirstTextBox = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cIsIncludeBlankRow = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.QuickSelectButton = New System.Windows.Forms.TextBox()
        Me.FY_copy = New System.Windows.Forms.CheckBox()
        Me.FY_JZH = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.FY_N2 = New System.Windows.Forms.NumericUpDown()
        Me.FY_N1 = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.HeaderFooterButton = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.FY_Help = New System.Windows.Forms.Button()
        Me.PrintButton = New System.Windows.Forms.Button()
        Me.FY_EXIT = New System.Windows.Forms.Button()
        Me.RowSelectButton = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.FY_JZH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.FY_N2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FY_N1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.Button1.Location = New System.Drawing.Point(453, 210)
        Me.Button1.Name = LookupText(2752)
        Me.Button1.Size = New System.Drawing.Size(84, 29)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = ResourceLoader.StringResources.MNqA3mNKj59(2838)
        Me.Button1.UseVisualStyleBackColor = True
        Me.GroupBox1.Controls.Add(Me.Group1Option2)
        Me.GroupBox1.Controls.Add(Me.Group1Option1)
        Me.GroupBox1.Controls.Add(Me.Group1Option3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox1.Name = ResourceLoader.StringResources.MNqA3mNKj59(2296)
        Me.GroupBox1.Size = New System.Drawing.Size(540, 69)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = LookupText(108218)
        Me.Group1Option2.AutoSize = True
        Me.Group1Option2.Location = New System.Drawing.Point(370, 14)
        Me.Group1Option2.Name = LookupText(108236)
        Me.Group1Option2.Size = New System.Drawing.Size(53, 16)
        Me.Group1Option2.TabIndex = 4
        Me.Group1Option2.Text = ResourceLoader.StringResources.MNqA3mNKj59(108246)
        Me.Group1Option2.UseVisualStyleBackColor = True
        Me.Group1Option1.AutoSize = True
        Me.Group1Option1.Checked = True
        Me.Group1Option1.Location = New System.Drawing.Point(69, 14)
        Me.Group1Option1.Name = ResourceLoader.StringResources.MNqA3mNKj59(108260)
        Me.Group1Option1.Size = New System.Drawing.Size(275, 16)
        Me.Group1Option1.TabIndex = 2
        Me.Group1Option1.TabStop = True
        Me.Group1Option1.Text = ResourceLoader.StringResources.MNqA3mNKj59(108270)
        Me.Group1Option1.UseVisualStyleBackColor = True
        Me.Group1Option3.AutoSize = True
        Me.Group1Option3.Location = New System.Drawing.Point(445, 13)
        Me.Group1Option3.Name = LookupText(108342)
        Me.Group1Option3.Size = New System.Drawing.Size(89, 16)
        Me.Group1Option3.TabIndex = 9
        Me.Group1Option3.Text = LookupText(108352)
        Me.Group1Option3.UseVisualStyleBackColor = True
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Group2Option2)
        Me.GroupBox2.Controls.Add(Me.Group2Option1)
        Me.GroupBox2.Location = New System.Drawing.Point(69, 28)
        Me.GroupBox2.Name = LookupText(2548)
        Me.GroupBox2.Size = New System.Drawing.Size(334, 37)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 15)
        Me.Label2.Name = ResourceLoader.StringResources.MNqA3mNKj59(2496)
        Me.Label2.Size = New System.Drawing.Size(83, 12)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = LookupText(108378)
        Me.Group2Option2.AutoSize = True
        Me.Group2Option2.Location = New System.Drawing.Point(213, 13)
        Me.Group2Option2.Name = LookupText(108396)
        Me.Group2Option2.Size = New System.Drawing.Size(89, 16)
        Me.Group2Option2.TabIndex = 8
        Me.Group2Option2.Text = LookupText(108352)
        Me.Group2Option2.UseVisualStyleBackColor = True
        Me.Group2Option1.AutoSize = True
        Me.Group2Option1.Checked = True
        Me.Group2Option1.Location = New System.Drawing.Point(118, 13)
        Me.Group2Option1.Name = ResourceLoader.StringResources.MNqA3mNKj59(108406)
        Me.Group2Option1.Size = New System.Drawing.Size(53, 16)
        Me.Group2Option1.TabIndex = 4
        Me.Group2Option1.TabStop = True
        Me.Group2Option1.Text = ResourceLoader.StringResources.MNqA3mNKj59(108246)
        Me.Group2Option1.UseVisualStyleBackColor = True
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 17)
        Me.Label1.Name = LookupText(2524)
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = ResourceLoader.StringResources.MNqA3mNKj59(108416)
        Me.SecondTextBox.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.SecondTextBox.Location = New System.Drawing.Point(405, 98)
        Me.SecondTextBox.Margin = New System.Windows.Forms.Padding(2)
        Me.SecondTextBox.Name = ResourceLoader.StringResources.MNqA3mNKj59(108430)
        Me.SecondTextBox.ReadOnly = True
        Me.SecondTextBox.Size = New System.Drawing.Size(113, 21)
        Me.SecondTextBox.TabIndex = 62
        Me.SecondTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Button3.Location = New System.Drawing.Point(522, 98)
        Me.Button3.Margin = New System.Windows.Forms.Padding(2)
        Me.Button3.Name = ResourceLoader.StringResources.MNqA3mNKj59(2820)
        Me.Button3.Size = New System.Drawing.Size(20, 22)
        Me.Button3.TabIndex = 63
        Me.Button3.Text = LookupText(7040)
        Me.Button3.UseVisualStyleBackColor = True
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = ColorSlots.RunSlot(ColorSlots.Red)
        Me.Label5.Location = New System.Drawing.Point(319, 101)
        Me.Label5.Name = ResourceLoader.StringResources.MNqA3mNKj59(3026)
        Me.Label5.Size = New System.Drawing.Size(89, 12)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = ResourceLoader.StringResources.MNqA3mNKj59(108440)
        Me.FirstTextBox.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.FirstTextBox.Location = New System.Drawing.Point(233, 97)
        Me.FirstTextBox.Margin = New System.Windows.Forms.Padding(2)
        Me.FirstTextBox.Name = ResourceLoader.StringResources.MNqA3mNKj59(108458)
        Me.FirstTextBox.ReadOnly = True
        Me.FirstTextBox.Size = New System.Drawing.Size(58, 21)
        Me.FirstTextBox.TabIndex = 59
        Me.FirstTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Button4.Location = New System.Drawing.Point(292, 96)
        Me.Button4.Margin = New System.Windows.Forms.Padding(2)
        Me.Button4.Name = ResourceLoader.StringResources.MNqA3mNKj59(6742)
        Me.Button4.Size = New System.Drawing.Size(20, 22)
        Me.Button4.TabIndex = 60
        Me.Button4.Text = ResourceLoader.StringResources.MNqA3mNKj59(7040)
        Me.Button4.UseVisualStyleBackColor = True
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = ColorSlots.RunSlot(ColorSlots.Red)
        Me.Label4.Location = New System.Drawing.Point(12, 101)
        Me.Label4.Name = LookupText(2698)
        Me.Label4.Size = New System.Drawing.Size(215, 12)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = LookupText(108468)
        Me.cIsIncludeBlankRow.AutoSize = True
        Me.cIsIncludeBlankRow.Checked = True
        Me.cIsIncludeBlankRow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cIsIncludeBlankRow.Location = New System.Drawing.Point(14, 134)
        Me.cIsIncludeBlankRow.Name = ResourceLoader.StringResources.MNqA3mNKj59(108510)
        Me.cIsIncludeBlankRow.Size = New System.Drawing.Size(192, 16)
        Me.cIsIncludeBlankRow.TabIndex = 3
        Me.cIsIncludeBlankRow.Text = ResourceLoader.StringResources.MNqA3mNKj59(108550)
        Me.cIsIncludeBlankRow.UseVisualStyleBackColor = True
        Me.Button2.Location = New System.Drawing.Point(152, 210)
        Me.Button2.Name = ResourceLoader.StringResources.MNqA3mNKj59(2786)
        Me.Button2.Size = New System.Drawing.Size(84, 29)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = ResourceLoader.StringResources.MNqA3mNKj59(2770)
        Me.Button2.UseVisualStyleBackColor = True
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = ColorSlots.RunSlot(ColorSlots.HotTrack)
        Me.Label3.Location = New System.Drawing.Point(20, 168)
        Me.Label3.Name = ResourceLoader.StringResources.MNqA3mNKj59(2462)
        Me.Label3.Size = New System.Drawing.Size(479, 12)
        Me.Label3.TabIndex = 64
        Me.Label3.Text = ResourceLoader.StringResources.MNqA3mNKj59(108582)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.ItemSize = New System.Drawing.Size(108, 25)
        Me.TabControl1.Location = New System.Drawing.Point(4, 5)
        Me.TabControl1.Name = LookupText(7320)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(561, 285)
        Me.TabControl1.TabIndex = 65
        Me.TabPage1.BackColor = ColorSlots.RunSlot(ColorSlots.Window)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Button10)
        Me.TabPage1.Controls.Add(Me.CheckBox2)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Button6)
        Me.TabPage1.Controls.Add(Me.Button7)
        Me.TabPage1.Controls.Add(Me.Button8)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = ResourceLoader.StringResources.MNqA3mNKj59(7346)
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(553, 252)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = ResourceLoader.StringResources.MNqA3mNKj59(108680)
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = ColorSlots.RunSlot(ColorSlots.Red)
        Me.Label12.Location = New System.Drawing.Point(31, 157)
        Me.Label12.Name = ResourceLoader.StringResources.MNqA3mNKj59(30844)
        Me.Label12.Size = New System.Drawing.Size(347, 12)
        Me.Label12.TabIndex = 76
        Me.Label12.Text = ResourceLoader.StringResources.MNqA3mNKj59(108700)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font(CStr(LookupText(2690)), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.ForeColor = ColorSlots.RunSlot(ColorSlots.HotTrack)
        Me.Label11.Location = New System.Drawing.Point(48, 129)
        Me.Label11.Name = LookupText(29812)
        Me.Label11.Size = New System.Drawing.Size(396, 12)
        Me.Label11.TabIndex = 75
        Me.Label11.Text = LookupText(108762)
        Me.Button10.Location = New System.Drawing.Point(353, 207)
        Me.Button10.Name = ResourceLoader.StringResources.MNqA3mNKj59(60556)
        Me.Button10.Size = New System.Drawing.Size(84, 29)
        Me.Button10.TabIndex = 74
        Me.Button10.Text = ResourceLoader.StringResources.MNqA3mNKj59(101416)
        Me.Button10.UseVisualStyleBackColor = True
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(29, 185)
        Me.CheckBox2.Name = LookupText(52074)
        Me.CheckBox2.Size = New System.Drawing.Size(132, 16)
        Me.CheckBox2.TabIndex = 73
        Me.CheckBox2.Text = ResourceLoader.StringResources.MNqA3mNKj59(108832)
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = ColorSlots.RunSlot(ColorSlots.Red)
        Me.Label9.Location = New System.Drawing.Point(27, 106)
        Me.Label9.Name = ResourceLoader.StringResources.MNqA3mNKj59(6802)
        Me.Label9.Size = New System.Drawing.Size(203, 12)
        Me.Label9.TabIndex = 72
        Me.Label9.Text = LookupText(108854)
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = ColorSlots.RunSlot(ColorSlots.Red)
        Me.Label8.Location = New System.Drawing.Point(27, 79)
        Me.Label8.Name = ResourceLoader.StringResources.MNqA3mNKj59(6898)
        Me.Label8.Size = New System.Drawing.Size(395, 12)
        Me.Label8.TabIndex = 71
        Me.Label8.Text = LookupText(108892)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font(CStr(LookupText(2690)), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = ColorSlots.RunSlot(ColorSlots.Red)
        Me.Label7.Location = New System.Drawing.Point(27, 51)
        Me.Label7.Name = ResourceLoader.StringResources.MNqA3mNKj59(7160)
        Me.Label7.Size = New System.Drawing.Size(207, 12)
        Me.Label7.TabIndex = 70
        Me.Label7.Text = LookupText(108964)
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = ColorSlots.RunSlot(ColorSlots.Red)
        Me.Label6.Location = New System.Drawing.Point(27, 22)
        Me.Label6.Name = ResourceLoader.StringResources.MNqA3mNKj59(2570)
        Me.Label6.Size = New System.Drawing.Size(41, 12)
        Me.Label6.TabIndex = 69
        Me.Label6.Text = LookupText(109004)
        Me.Button6.Location = New System.Drawing.Point(230, 207)
        Me.Button6.Name = LookupText(48410)
        Me.Button6.Size = New System.Drawing.Size(84, 29)
        Me.Button6.TabIndex = 68
        Me.Button6.Text = ResourceLoader.StringResources.MNqA3mNKj59(2804)
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button7.Location = New System.Drawing.Point(133, 207)
        Me.Button7.Name = LookupText(60178)
        Me.Button7.Size = New System.Drawing.Size(84, 29)
        Me.Button7.TabIndex = 67
        Me.Button7.Text = LookupText(2770)
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button8.Location = New System.Drawing.Point(448, 207)
        Me.Button8.Name = ResourceLoader.StringResources.MNqA3mNKj59(109018)
        Me.Button8.Size = New System.Drawing.Size(84, 29)
        Me.Button8.TabIndex = 66
        Me.Button8.Text = ResourceLoader.StringResources.MNqA3mNKj59(2838)
        Me.Button8.UseVisualStyleBackColor = True
        Me.TabPage2.BackColor = ColorSlots.RunSlot(ColorSlots.Window)
        Me.TabPage2.Controls.Add(Me.Button9)
        Me.TabPage2.Controls.Add(Me.CheckBox1)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.FirstTextBox)
        Me.TabPage2.Controls.Add(Me.Button5)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.SecondTextBox)
        Me.TabPage2.Controls.Add(Me.cIsIncludeBlankRow)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = ResourceLoader.StringResources.MNqA3mNKj59(7446)
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(553, 252)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = LookupText(109036)
        Me.Button9.Location = New System.Drawing.Point(358, 210)
        Me.Button9.Name = LookupText(60642)
        Me.Button9.Size = New System.Drawing.Size(84, 29)
        Me.Button9.TabIndex = 68
        Me.Button9.Text = ResourceLoader.StringResources.MNqA3mNKj59(35560)
        Me.Button9.UseVisualStyleBackColor = True
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(233, 134)
        Me.CheckBox1.Name = ResourceLoader.StringResources.MNqA3mNKj59(12528)
        Me.CheckBox1.Size = New System.Drawing.Size(132, 16)
        Me.CheckBox1.TabIndex = 67
        Me.CheckBox1.Text = LookupText(108832)
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = ColorSlots.RunSlot(ColorSlots.HotTrack)
        Me.Label10.Location = New System.Drawing.Point(57, 190)
        Me.Label10.Name = LookupText(30396)
        Me.Label10.Size = New System.Drawing.Size(281, 12)
        Me.Label10.TabIndex = 66
        Me.Label10.Text = ResourceLoader.StringResources.MNqA3mNKj59(109056)
        Me.Button5.Location = New System.Drawing.Point(242, 210)
        Me.Button5.Name = LookupText(7022)
        Me.Button5.Size = New System.Drawing.Size(84, 29)
        Me.Button5.TabIndex = 65
        Me.Button5.Text = LookupText(2804)
        Me.Button5.UseVisualStyleBackColor = True
        Me.TabPage3.BackColor = ColorSlots.RunSlot(ColorSlots.Window)
        Me.TabPage3.Controls.Add(Me.Button12)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Controls.Add(Me.ProgressBar1)
        Me.TabPage3.Controls.Add(Me.FY_Help)
        Me.TabPage3.Controls.Add(Me.PrintButton)
        Me.TabPage3.Controls.Add(Me.FY_EXIT)
        Me.TabPage3.Controls.Add(Me.RowSelectButton)
        Me.TabPage3.Location = New System.Drawing.Point(4, 29)
        Me.TabPage3.Name = ResourceLoader.StringResources.MNqA3mNKj59(19002)
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(553, 252)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = ResourceLoader.StringResources.MNqA3mNKj59(109106)
        Me.Button12.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Button12.Cursor = CursorObjectSlots.RunSlot(CursorObjectSlots.Default)
        Me.Button12.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.Button12.Location = New System.Drawing.Point(165, 208)
        Me.Button12.Margin = New System.Windows.Forms.Padding(2)
        Me.Button12.Name = ResourceLoader.StringResources.MNqA3mNKj59(109122)
        Me.Button12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button12.Size = New System.Drawing.Size(130, 31)
        Me.Button12.TabIndex = 47
        Me.Button12.Text = ResourceLoader.StringResources.MNqA3mNKj59(109142)
        Me.Button12.UseVisualStyleBackColor = False
        Me.GroupBox3.Controls.Add(Me.QuickSelectButton)
        Me.GroupBox3.Controls.Add(Me.FY_copy)
        Me.GroupBox3.Controls.Add(Me.FY_JZH)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Frame1)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Button11)
        Me.GroupBox3.Controls.Add(Me.HeaderFooterButton)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 4)
        Me.GroupBox3.Name = ResourceLoader.StringResources.MNqA3mNKj59(2854)
        Me.GroupBox3.Size = New System.Drawing.Size(541, 180)
        Me.GroupBox3.TabIndex = 46
        Me.GroupBox3.TabStop = False
        Me.QuickSelectButton.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.QuickSelectButton.Location = New System.Drawing.Point(243, 113)
        Me.QuickSelectButton.Margin = New System.Windows.Forms.Padding(2)
        Me.QuickSelectButton.Name = ResourceLoader.StringResources.MNqA3mNKj59(109166)
        Me.QuickSelectButton.ReadOnly = True
        Me.QuickSelectButton.Size = New System.Drawing.Size(131, 21)
        Me.QuickSelectButton.TabIndex = 43
        Me.QuickSelectButton.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FY_copy.AutoSize = True
        Me.FY_copy.Checked = True
        Me.FY_copy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FY_copy.Location = New System.Drawing.Point(37, 148)
        Me.FY_copy.Name = ResourceLoader.StringResources.MNqA3mNKj59(109182)
        Me.FY_copy.Size = New System.Drawing.Size(312, 16)
        Me.FY_copy.TabIndex = 50
        Me.FY_copy.Text = LookupText(109200)
        Me.FY_copy.UseVisualStyleBackColor = True
        Me.FY_JZH.Location = New System.Drawing.Point(319, 75)
        Me.FY_JZH.Maximum = New Decimal(New Integer() {1070000, 0, 0, 0})
        Me.FY_JZH.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.FY_JZH.Name = ResourceLoader.StringResources.MNqA3mNKj59(109254)
        Me.FY_JZH.Size = New System.Drawing.Size(79, 21)
        Me.FY_JZH.TabIndex = 49
        Me.FY_JZH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FY_JZH.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(35, 81)
        Me.Label14.Name = ResourceLoader.StringResources.MNqA3mNKj59(30744)
        Me.Label14.Size = New System.Drawing.Size(275, 12)
        Me.Label14.TabIndex = 48
        Me.Label14.Text = ResourceLoader.StringResources.MNqA3mNKj59(109270)
        Me.Frame1.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Frame1.Controls.Add(Me.Label17)
        Me.Frame1.Controls.Add(Me.FY_N2)
        Me.Frame1.Controls.Add(Me.FY_N1)
        Me.Frame1.Controls.Add(Me.Label15)
        Me.Frame1.Controls.Add(Me.Label16)
        Me.Frame1.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.Frame1.Location = New System.Drawing.Point(31, 18)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame1.Name = ResourceLoader.StringResources.MNqA3mNKj59(44254)
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(232, 51)
        Me.Frame1.TabIndex = 35
        Me.Frame1.TabStop = False
        Me.Frame1.Text = LookupText(52440)
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Label17.Cursor = CursorObjectSlots.RunSlot(CursorObjectSlots.Hand)
        Me.Label17.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.Label17.Location = New System.Drawing.Point(193, 24)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = ResourceLoader.StringResources.MNqA3mNKj59(30482)
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(17, 12)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = ResourceLoader.StringResources.MNqA3mNKj59(6914)
        Me.FY_N2.Location = New System.Drawing.Point(141, 20)
        Me.FY_N2.Maximum = New Decimal(New Integer() {1050000, 0, 0, 0})
        Me.FY_N2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.FY_N2.Name = LookupText(109320)
        Me.FY_N2.Size = New System.Drawing.Size(47, 21)
        Me.FY_N2.TabIndex = 10
        Me.FY_N2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FY_N2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.FY_N1.Location = New System.Drawing.Point(38, 20)
        Me.FY_N1.Maximum = New Decimal(New Integer() {1050000, 0, 0, 0})
        Me.FY_N1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.FY_N1.Name = ResourceLoader.StringResources.MNqA3mNKj59(109334)
        Me.FY_N1.Size = New System.Drawing.Size(47, 21)
        Me.FY_N1.TabIndex = 9
        Me.FY_N1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FY_N1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Label15.Cursor = CursorObjectSlots.RunSlot(CursorObjectSlots.Hand)
        Me.Label15.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.Label15.Location = New System.Drawing.Point(95, 24)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = ResourceLoader.StringResources.MNqA3mNKj59(30702)
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(41, 12)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = ResourceLoader.StringResources.MNqA3mNKj59(109348)
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Label16.Cursor = CursorObjectSlots.RunSlot(CursorObjectSlots.Hand)
        Me.Label16.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.Label16.Location = New System.Drawing.Point(4, 25)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = ResourceLoader.StringResources.MNqA3mNKj59(30594)
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(29, 12)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = ResourceLoader.StringResources.MNqA3mNKj59(109358)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(35, 118)
        Me.Label13.Name = ResourceLoader.StringResources.MNqA3mNKj59(30800)
        Me.Label13.Size = New System.Drawing.Size(203, 12)
        Me.Label13.TabIndex = 45
        Me.Label13.Text = ResourceLoader.StringResources.MNqA3mNKj59(109366)
        Me.Button11.Location = New System.Drawing.Point(378, 111)
        Me.Button11.Margin = New System.Windows.Forms.Padding(2)
        Me.Button11.Name = ResourceLoader.StringResources.MNqA3mNKj59(109406)
        Me.Button11.Size = New System.Drawing.Size(20, 22)
        Me.Button11.TabIndex = 44
        Me.Button11.Text = LookupText(7040)
        Me.Button11.UseVisualStyleBackColor = True
        Me.HeaderFooterButton.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.HeaderFooterButton.Cursor = CursorObjectSlots.RunSlot(CursorObjectSlots.Default)
        Me.HeaderFooterButton.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.HeaderFooterButton.Location = New System.Drawing.Point(286, 31)
        Me.HeaderFooterButton.Margin = New System.Windows.Forms.Padding(2)
        Me.HeaderFooterButton.Name = LookupText(109426)
        Me.HeaderFooterButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HeaderFooterButton.Size = New System.Drawing.Size(112, 32)
        Me.HeaderFooterButton.TabIndex = 37
        Me.HeaderFooterButton.Text = ResourceLoader.StringResources.MNqA3mNKj59(52394)
        Me.HeaderFooterButton.UseVisualStyleBackColor = False
        Me.ProgressBar1.Location = New System.Drawing.Point(4, 190)
        Me.ProgressBar1.Name = ResourceLoader.StringResources.MNqA3mNKj59(2662)
        Me.ProgressBar1.Size = New System.Drawing.Size(541, 12)
        Me.ProgressBar1.TabIndex = 41
        Me.ProgressBar1.Visible = False
        Me.FY_Help.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.FY_Help.Cursor = CursorObjectSlots.RunSlot(CursorObjectSlots.Default)
        Me.FY_Help.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.FY_Help.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.FY_Help.Location = New System.Drawing.Point(393, 208)
        Me.FY_Help.Margin = New System.Windows.Forms.Padding(2)
        Me.FY_Help.Name = LookupText(109444)
        Me.FY_Help.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FY_Help.Size = New System.Drawing.Size(70, 31)
        Me.FY_Help.TabIndex = 39
        Me.FY_Help.Text = ResourceLoader.StringResources.MNqA3mNKj59(2804)
        Me.FY_Help.UseVisualStyleBackColor = False
        Me.PrintButton.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.PrintButton.Cursor = CursorObjectSlots.RunSlot(CursorObjectSlots.Default)
        Me.PrintButton.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.PrintButton.Location = New System.Drawing.Point(21, 208)
        Me.PrintButton.Margin = New System.Windows.Forms.Padding(2)
        Me.PrintButton.Name = LookupText(109462)
        Me.PrintButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrintButton.Size = New System.Drawing.Size(130, 31)
        Me.PrintButton.TabIndex = 33
        Me.PrintButton.Text = ResourceLoader.StringResources.MNqA3mNKj59(109476)
        Me.PrintButton.UseVisualStyleBackColor = False
        Me.FY_EXIT.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.FY_EXIT.Cursor = CursorObjectSlots.RunSlot(CursorObjectSlots.Default)
        Me.FY_EXIT.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.FY_EXIT.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.FY_EXIT.Location = New System.Drawing.Point(469, 208)
        Me.FY_EXIT.Margin = New System.Windows.Forms.Padding(2)
        Me.FY_EXIT.Name = ResourceLoader.StringResources.MNqA3mNKj59(109500)
        Me.FY_EXIT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FY_EXIT.Size = New System.Drawing.Size(71, 31)
        Me.FY_EXIT.TabIndex = 34
        Me.FY_EXIT.Text = ResourceLoader.StringResources.MNqA3mNKj59(2838)
        Me.FY_EXIT.UseVisualStyleBackColor = False
        Me.RowSelectButton.Location = New System.Drawing.Point(311, 208)
        Me.RowSelectButton.Name = LookupText(109518)
        Me.RowSelectButton.Size = New System.Drawing.Size(77, 29)
        Me.RowSelectButton.TabIndex = 42
        Me.RowSelectButton.Text = ResourceLoader.StringResources.MNqA3mNKj59(35560)
        Me.RowSelectButton.UseVisualStyleBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(565, 292)
        Me.Controls.Add(Me.TabControl1)
        Me.Cursor = CursorObjectSlots.RunSlot(CursorObjectSlots.Default)
        Me.Name = LookupText(109532)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = LookupText(109544)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.FY_JZH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.FY_N2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FY_N1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

End Class
