Partial Public Class ToolboxForm26
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.FirstNumeric = New System.Windows.Forms.NumericUpDown()
        Me.WidthOption1 = New System.Windows.Forms.RadioButton()
        Me.WidthOption2 = New System.Windows.Forms.RadioButton()
        Me.SecondNumeric = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ScaleOption4 = New System.Windows.Forms.RadioButton()
        Me.ScaleOption3 = New System.Windows.Forms.RadioButton()
        Me.FourthModeRadio = New System.Windows.Forms.RadioButton()
        Me.ScaleOption2 = New System.Windows.Forms.RadioButton()
        Me.ScaleOption1 = New System.Windows.Forms.RadioButton()
        Me.WidthOption3 = New System.Windows.Forms.RadioButton()
        Me.ThirdNumeric = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.FirstUnitLabel = New System.Windows.Forms.Label()
        Me.SecondUnitLabel = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.SecondToolbarRadio = New System.Windows.Forms.RadioButton()
        Me.FirstToolbarRadio = New System.Windows.Forms.RadioButton()
        Me.TS_HELP = New System.Windows.Forms.Button()
        Me.TS_EXIT = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ResultLabelOne = New System.Windows.Forms.Label()
        Me.ResultLabelTwo = New System.Windows.Forms.Label()
        Me.TS_text2 = New System.Windows.Forms.TextBox()
        Me.TS_text1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.QuickRunButton = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.ExtraRadioTwo = New System.Windows.Forms.RadioButton()
        Me.ExtraRadioOne = New System.Windows.Forms.RadioButton()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TS_JS = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        CType(Me.FirstNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecondNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ThirdNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        Me.Button1.Location = New System.Drawing.Point(36, 365)
        Me.Button1.Name = ResourceLoader.StringResources.GetString(2752)
        Me.Button1.Size = New System.Drawing.Size(75, 29)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = ResourceLoader.StringResources.GetString(2770)
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button2.Location = New System.Drawing.Point(162, 365)
        Me.Button2.Name = ResourceLoader.StringResources.GetString(2786)
        Me.Button2.Size = New System.Drawing.Size(75, 29)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = CStr(BoxInt(44616))
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button3.Location = New System.Drawing.Point(287, 365)
        Me.Button3.Name = ResourceLoader.StringResources.GetString(2820)
        Me.Button3.Size = New System.Drawing.Size(75, 29)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = ResourceLoader.StringResources.GetString(2838)
        Me.Button3.UseVisualStyleBackColor = True
        Me.FirstNumeric.Location = New System.Drawing.Point(124, 17)
        Me.FirstNumeric.Name = ResourceLoader.StringResources.GetString(30792)
        Me.FirstNumeric.Size = New System.Drawing.Size(46, 21)
        Me.FirstNumeric.TabIndex = 4
        Me.FirstNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FirstNumeric.Value = New Decimal(New Integer() {2, 0, 0, 0})
        Me.WidthOption1.AutoSize = True
        Me.WidthOption1.Checked = True
        Me.WidthOption1.Location = New System.Drawing.Point(21, 20)
        Me.WidthOption1.Name = ResourceLoader.StringResources.GetString(17986)
        Me.WidthOption1.Size = New System.Drawing.Size(107, 16)
        Me.WidthOption1.TabIndex = 5
        Me.WidthOption1.TabStop = True
        Me.WidthOption1.Text = ResourceLoader.StringResources.GetString(45846)
        Me.WidthOption1.UseVisualStyleBackColor = True
        Me.WidthOption2.AutoSize = True
        Me.WidthOption2.Location = New System.Drawing.Point(21, 44)
        Me.WidthOption2.Name = CStr(BoxInt(17962))
        Me.WidthOption2.Size = New System.Drawing.Size(269, 16)
        Me.WidthOption2.TabIndex = 6
        Me.WidthOption2.Text = ResourceLoader.StringResources.GetString(45864)
        Me.WidthOption2.UseVisualStyleBackColor = True
        Me.SecondNumeric.Location = New System.Drawing.Point(123, 43)
        Me.SecondNumeric.Name = CStr(BoxInt(30736))
        Me.SecondNumeric.Size = New System.Drawing.Size(46, 21)
        Me.SecondNumeric.TabIndex = 7
        Me.SecondNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.SecondNumeric.Value = New Decimal(New Integer() {2, 0, 0, 0})
        Me.GroupBox1.Controls.Add(Me.ScaleOption4)
        Me.GroupBox1.Controls.Add(Me.ScaleOption3)
        Me.GroupBox1.Controls.Add(Me.FourthModeRadio)
        Me.GroupBox1.Controls.Add(Me.ScaleOption2)
        Me.GroupBox1.Controls.Add(Me.ScaleOption1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 107)
        Me.GroupBox1.Name = CStr(BoxInt(2296))
        Me.GroupBox1.Size = New System.Drawing.Size(424, 43)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ResourceLoader.StringResources.GetString(45922)
        Me.ScaleOption4.AutoSize = True
        Me.ScaleOption4.Location = New System.Drawing.Point(348, 20)
        Me.ScaleOption4.Name = ResourceLoader.StringResources.GetString(18072)
        Me.ScaleOption4.Size = New System.Drawing.Size(71, 16)
        Me.ScaleOption4.TabIndex = 12
        Me.ScaleOption4.Text = ResourceLoader.StringResources.GetString(45936)
        Me.ScaleOption4.UseVisualStyleBackColor = True
        Me.ScaleOption3.AutoSize = True
        Me.ScaleOption3.Location = New System.Drawing.Point(235, 20)
        Me.ScaleOption3.Name = CStr(BoxInt(18042))
        Me.ScaleOption3.Size = New System.Drawing.Size(107, 16)
        Me.ScaleOption3.TabIndex = 11
        Me.ScaleOption3.Text = CStr(BoxInt(45948))
        Me.ScaleOption3.UseVisualStyleBackColor = True
        Me.FourthModeRadio.AutoSize = True
        Me.FourthModeRadio.Location = New System.Drawing.Point(159, 20)
        Me.FourthModeRadio.Name = CStr(BoxInt(45966))
        Me.FourthModeRadio.Size = New System.Drawing.Size(71, 16)
        Me.FourthModeRadio.TabIndex = 13
        Me.FourthModeRadio.TabStop = True
        Me.FourthModeRadio.Text = ResourceLoader.StringResources.GetString(45976)
        Me.FourthModeRadio.UseVisualStyleBackColor = True
        Me.ScaleOption2.AutoSize = True
        Me.ScaleOption2.Location = New System.Drawing.Point(84, 20)
        Me.ScaleOption2.Name = ResourceLoader.StringResources.GetString(18118)
        Me.ScaleOption2.Size = New System.Drawing.Size(71, 16)
        Me.ScaleOption2.TabIndex = 1
        Me.ScaleOption2.Text = ResourceLoader.StringResources.GetString(45988)
        Me.ScaleOption2.UseVisualStyleBackColor = True
        Me.ScaleOption1.AutoSize = True
        Me.ScaleOption1.Checked = True
        Me.ScaleOption1.Location = New System.Drawing.Point(9, 20)
        Me.ScaleOption1.Name = CStr(BoxInt(18008))
        Me.ScaleOption1.Size = New System.Drawing.Size(71, 16)
        Me.ScaleOption1.TabIndex = 0
        Me.ScaleOption1.TabStop = True
        Me.ScaleOption1.Text = CStr(BoxInt(46000))
        Me.ScaleOption1.UseVisualStyleBackColor = True
        Me.WidthOption3.AutoSize = True
        Me.WidthOption3.Location = New System.Drawing.Point(21, 70)
        Me.WidthOption3.Name = ResourceLoader.StringResources.GetString(17926)
        Me.WidthOption3.Size = New System.Drawing.Size(269, 16)
        Me.WidthOption3.TabIndex = 9
        Me.WidthOption3.Text = CStr(BoxInt(46012))
        Me.WidthOption3.UseVisualStyleBackColor = True
        Me.ThirdNumeric.Location = New System.Drawing.Point(123, 70)
        Me.ThirdNumeric.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ThirdNumeric.Name = CStr(BoxInt(8232))
        Me.ThirdNumeric.Size = New System.Drawing.Size(46, 21)
        Me.ThirdNumeric.TabIndex = 10
        Me.ThirdNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ThirdNumeric.Value = New Decimal(New Integer() {2, 0, 0, 0})
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.FirstNumeric)
        Me.GroupBox2.Controls.Add(Me.SecondNumeric)
        Me.GroupBox2.Controls.Add(Me.WidthOption2)
        Me.GroupBox2.Controls.Add(Me.ThirdNumeric)
        Me.GroupBox2.Controls.Add(Me.WidthOption1)
        Me.GroupBox2.Controls.Add(Me.WidthOption3)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = ResourceLoader.StringResources.GetString(2548)
        Me.GroupBox2.Size = New System.Drawing.Size(424, 96)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = ResourceLoader.StringResources.GetString(46070)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(185, 22)
        Me.Label8.Name = ResourceLoader.StringResources.GetString(6898)
        Me.Label8.Size = New System.Drawing.Size(173, 12)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = ResourceLoader.StringResources.GetString(46084)
        Me.GroupBox3.Controls.Add(Me.FirstUnitLabel)
        Me.GroupBox3.Controls.Add(Me.SecondUnitLabel)
        Me.GroupBox3.Controls.Add(Me.TextBox2)
        Me.GroupBox3.Controls.Add(Me.TextBox1)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 207)
        Me.GroupBox3.Name = ResourceLoader.StringResources.GetString(2854)
        Me.GroupBox3.Size = New System.Drawing.Size(424, 96)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = CStr(BoxInt(46118))
        Me.FirstUnitLabel.AutoSize = True
        Me.FirstUnitLabel.Location = New System.Drawing.Point(268, 22)
        Me.FirstUnitLabel.Name = CStr(BoxInt(46132))
        Me.FirstUnitLabel.Size = New System.Drawing.Size(77, 12)
        Me.FirstUnitLabel.TabIndex = 3
        Me.FirstUnitLabel.Text = CStr(BoxInt(46142))
        Me.SecondUnitLabel.AutoSize = True
        Me.SecondUnitLabel.Location = New System.Drawing.Point(264, 51)
        Me.SecondUnitLabel.Name = ResourceLoader.StringResources.GetString(46170)
        Me.SecondUnitLabel.Size = New System.Drawing.Size(83, 12)
        Me.SecondUnitLabel.TabIndex = 4
        Me.SecondUnitLabel.Text = CStr(BoxInt(46180))
        Me.TextBox2.BackColor = ColorSlots.GetValue(ColorSlots.Eighth)
        Me.TextBox2.Location = New System.Drawing.Point(50, 47)
        Me.TextBox2.Name = CStr(BoxInt(16876))
        Me.TextBox2.Size = New System.Drawing.Size(149, 21)
        Me.TextBox2.TabIndex = 8
        Me.TextBox2.Text = CStr(BoxInt(46210))
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox1.BackColor = ColorSlots.GetValue(ColorSlots.Eighth)
        Me.TextBox1.Location = New System.Drawing.Point(50, 17)
        Me.TextBox1.Name = CStr(BoxInt(17340))
        Me.TextBox1.Size = New System.Drawing.Size(149, 21)
        Me.TextBox1.TabIndex = 5
        Me.TextBox1.Text = ResourceLoader.StringResources.GetString(46244)
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(210, 50)
        Me.Label7.Name = ResourceLoader.StringResources.GetString(7160)
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = CStr(BoxInt(46276))
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(210, 22)
        Me.Label6.Name = CStr(BoxInt(2570))
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = CStr(BoxInt(46290))
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(81, 76)
        Me.Label3.Name = CStr(BoxInt(2462))
        Me.Label3.Size = New System.Drawing.Size(209, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = ResourceLoader.StringResources.GetString(46304)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 50)
        Me.Label2.Name = ResourceLoader.StringResources.GetString(2496)
        Me.Label2.Size = New System.Drawing.Size(47, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = ResourceLoader.StringResources.GetString(46342)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 20)
        Me.Label1.Name = CStr(BoxInt(2524))
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = ResourceLoader.StringResources.GetString(46354)
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = ColorSlots.GetValue(ColorSlots.HotTrack)
        Me.Label4.Location = New System.Drawing.Point(13, 306)
        Me.Label4.Name = ResourceLoader.StringResources.GetString(2698)
        Me.Label4.Size = New System.Drawing.Size(269, 12)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = CStr(BoxInt(46368))
        Me.Label5.Location = New System.Drawing.Point(6, 329)
        Me.Label5.Name = CStr(BoxInt(3026))
        Me.Label5.Size = New System.Drawing.Size(417, 33)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = CStr(BoxInt(46416))
        Me.GroupBox4.Controls.Add(Me.RadioButton7)
        Me.GroupBox4.Controls.Add(Me.RadioButton6)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 157)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox4.Name = ResourceLoader.StringResources.GetString(38772)
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox4.Size = New System.Drawing.Size(422, 42)
        Me.GroupBox4.TabIndex = 24
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = ResourceLoader.StringResources.GetString(28332)
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.RadioButton7.Location = New System.Drawing.Point(235, 18)
        Me.RadioButton7.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioButton7.Name = CStr(BoxInt(46540))
        Me.RadioButton7.Size = New System.Drawing.Size(119, 16)
        Me.RadioButton7.TabIndex = 0
        Me.RadioButton7.Text = CStr(BoxInt(28350))
        Me.RadioButton7.UseVisualStyleBackColor = True
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Checked = True
        Me.RadioButton6.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.RadioButton6.Location = New System.Drawing.Point(20, 18)
        Me.RadioButton6.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioButton6.Name = CStr(BoxInt(46568))
        Me.RadioButton6.Size = New System.Drawing.Size(119, 16)
        Me.RadioButton6.TabIndex = 0
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = CStr(BoxInt(28370))
        Me.RadioButton6.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ItemSize = New System.Drawing.Size(60, 25)
        Me.TabControl1.Location = New System.Drawing.Point(4, 1)
        Me.TabControl1.Name = CStr(BoxInt(7320))
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(443, 435)
        Me.TabControl1.TabIndex = 25
        Me.TabPage1.BackColor = ColorSlots.GetValue(ColorSlots.Window)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = CStr(BoxInt(7346))
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(435, 402)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = CStr(BoxInt(28226))
        Me.TabPage2.BackColor = ColorSlots.GetValue(ColorSlots.Window)
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.TS_HELP)
        Me.TabPage2.Controls.Add(Me.TS_EXIT)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Controls.Add(Me.QuickRunButton)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = CStr(BoxInt(7446))
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(435, 402)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = CStr(BoxInt(46596))
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = ColorSlots.GetValue(ColorSlots.HotTrack)
        Me.Label9.Location = New System.Drawing.Point(13, 316)
        Me.Label9.Name = CStr(BoxInt(6802))
        Me.Label9.Size = New System.Drawing.Size(269, 12)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = ResourceLoader.StringResources.GetString(46368)
        Me.GroupBox5.Controls.Add(Me.SecondToolbarRadio)
        Me.GroupBox5.Controls.Add(Me.FirstToolbarRadio)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 157)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox5.Name = CStr(BoxInt(41074))
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox5.Size = New System.Drawing.Size(422, 42)
        Me.GroupBox5.TabIndex = 32
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = CStr(BoxInt(28332))
        Me.SecondToolbarRadio.AutoSize = True
        Me.SecondToolbarRadio.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.SecondToolbarRadio.Location = New System.Drawing.Point(235, 18)
        Me.SecondToolbarRadio.Margin = New System.Windows.Forms.Padding(2)
        Me.SecondToolbarRadio.Name = CStr(BoxInt(46624))
        Me.SecondToolbarRadio.Size = New System.Drawing.Size(119, 16)
        Me.SecondToolbarRadio.TabIndex = 0
        Me.SecondToolbarRadio.Text = CStr(BoxInt(28350))
        Me.SecondToolbarRadio.UseVisualStyleBackColor = True
        Me.FirstToolbarRadio.AutoSize = True
        Me.FirstToolbarRadio.Checked = True
        Me.FirstToolbarRadio.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.FirstToolbarRadio.Location = New System.Drawing.Point(20, 18)
        Me.FirstToolbarRadio.Margin = New System.Windows.Forms.Padding(2)
        Me.FirstToolbarRadio.Name = ResourceLoader.StringResources.GetString(46640)
        Me.FirstToolbarRadio.Size = New System.Drawing.Size(119, 16)
        Me.FirstToolbarRadio.TabIndex = 0
        Me.FirstToolbarRadio.TabStop = True
        Me.FirstToolbarRadio.Text = ResourceLoader.StringResources.GetString(28370)
        Me.FirstToolbarRadio.UseVisualStyleBackColor = True
        Me.TS_HELP.Location = New System.Drawing.Point(162, 365)
        Me.TS_HELP.Name = ResourceLoader.StringResources.GetString(46656)
        Me.TS_HELP.Size = New System.Drawing.Size(75, 29)
        Me.TS_HELP.TabIndex = 26
        Me.TS_HELP.Text = CStr(BoxInt(44616))
        Me.TS_HELP.UseVisualStyleBackColor = True
        Me.TS_EXIT.Location = New System.Drawing.Point(287, 365)
        Me.TS_EXIT.Name = ResourceLoader.StringResources.GetString(46674)
        Me.TS_EXIT.Size = New System.Drawing.Size(75, 29)
        Me.TS_EXIT.TabIndex = 27
        Me.TS_EXIT.Text = ResourceLoader.StringResources.GetString(2838)
        Me.TS_EXIT.UseVisualStyleBackColor = True
        Me.GroupBox6.Controls.Add(Me.ResultLabelOne)
        Me.GroupBox6.Controls.Add(Me.ResultLabelTwo)
        Me.GroupBox6.Controls.Add(Me.TS_text2)
        Me.GroupBox6.Controls.Add(Me.TS_text1)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 207)
        Me.GroupBox6.Name = ResourceLoader.StringResources.GetString(46692)
        Me.GroupBox6.Size = New System.Drawing.Size(424, 96)
        Me.GroupBox6.TabIndex = 29
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = CStr(BoxInt(46118))
        Me.ResultLabelOne.AutoSize = True
        Me.ResultLabelOne.Location = New System.Drawing.Point(268, 22)
        Me.ResultLabelOne.Name = CStr(BoxInt(46714))
        Me.ResultLabelOne.Size = New System.Drawing.Size(77, 12)
        Me.ResultLabelOne.TabIndex = 3
        Me.ResultLabelOne.Text = CStr(BoxInt(46730))
        Me.ResultLabelTwo.AutoSize = True
        Me.ResultLabelTwo.Location = New System.Drawing.Point(264, 51)
        Me.ResultLabelTwo.Name = ResourceLoader.StringResources.GetString(46758)
        Me.ResultLabelTwo.Size = New System.Drawing.Size(83, 12)
        Me.ResultLabelTwo.TabIndex = 4
        Me.ResultLabelTwo.Text = CStr(BoxInt(46774))
        Me.TS_text2.BackColor = ColorSlots.GetValue(ColorSlots.Eighth)
        Me.TS_text2.Location = New System.Drawing.Point(50, 47)
        Me.TS_text2.Name = ResourceLoader.StringResources.GetString(46804)
        Me.TS_text2.Size = New System.Drawing.Size(149, 21)
        Me.TS_text2.TabIndex = 8
        Me.TS_text2.Text = ResourceLoader.StringResources.GetString(46210)
        Me.TS_text2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TS_text1.BackColor = ColorSlots.GetValue(ColorSlots.Eighth)
        Me.TS_text1.Location = New System.Drawing.Point(50, 17)
        Me.TS_text1.Name = ResourceLoader.StringResources.GetString(46824)
        Me.TS_text1.Size = New System.Drawing.Size(149, 21)
        Me.TS_text1.TabIndex = 5
        Me.TS_text1.Text = ResourceLoader.StringResources.GetString(46244)
        Me.TS_text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(210, 50)
        Me.Label12.Name = CStr(BoxInt(30844))
        Me.Label12.Size = New System.Drawing.Size(53, 12)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = ResourceLoader.StringResources.GetString(46276)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(210, 22)
        Me.Label13.Name = ResourceLoader.StringResources.GetString(30800)
        Me.Label13.Size = New System.Drawing.Size(53, 12)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = ResourceLoader.StringResources.GetString(46290)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(81, 76)
        Me.Label14.Name = CStr(BoxInt(30744))
        Me.Label14.Size = New System.Drawing.Size(209, 12)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = ResourceLoader.StringResources.GetString(46304)
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 50)
        Me.Label15.Name = ResourceLoader.StringResources.GetString(30702)
        Me.Label15.Size = New System.Drawing.Size(47, 12)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = CStr(BoxInt(46342))
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(7, 20)
        Me.Label16.Name = ResourceLoader.StringResources.GetString(30594)
        Me.Label16.Size = New System.Drawing.Size(53, 12)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = CStr(BoxInt(46354))
        Me.QuickRunButton.Location = New System.Drawing.Point(36, 365)
        Me.QuickRunButton.Name = CStr(BoxInt(46844))
        Me.QuickRunButton.Size = New System.Drawing.Size(75, 29)
        Me.QuickRunButton.TabIndex = 25
        Me.QuickRunButton.Text = CStr(BoxInt(2770))
        Me.QuickRunButton.UseVisualStyleBackColor = True
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(13, 339)
        Me.Label17.Name = ResourceLoader.StringResources.GetString(30482)
        Me.Label17.Size = New System.Drawing.Size(329, 12)
        Me.Label17.TabIndex = 31
        Me.Label17.Text = CStr(BoxInt(46858))
        Me.GroupBox7.Controls.Add(Me.ExtraRadioTwo)
        Me.GroupBox7.Controls.Add(Me.ExtraRadioOne)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 107)
        Me.GroupBox7.Name = CStr(BoxInt(46916))
        Me.GroupBox7.Size = New System.Drawing.Size(424, 43)
        Me.GroupBox7.TabIndex = 28
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = CStr(BoxInt(45922))
        Me.ExtraRadioTwo.AutoSize = True
        Me.ExtraRadioTwo.Location = New System.Drawing.Point(237, 21)
        Me.ExtraRadioTwo.Name = CStr(BoxInt(46938))
        Me.ExtraRadioTwo.Size = New System.Drawing.Size(71, 16)
        Me.ExtraRadioTwo.TabIndex = 1
        Me.ExtraRadioTwo.Text = CStr(BoxInt(46954))
        Me.ExtraRadioTwo.UseVisualStyleBackColor = True
        Me.ExtraRadioOne.AutoSize = True
        Me.ExtraRadioOne.Checked = True
        Me.ExtraRadioOne.Location = New System.Drawing.Point(22, 21)
        Me.ExtraRadioOne.Name = ResourceLoader.StringResources.GetString(46966)
        Me.ExtraRadioOne.Size = New System.Drawing.Size(71, 16)
        Me.ExtraRadioOne.TabIndex = 0
        Me.ExtraRadioOne.TabStop = True
        Me.ExtraRadioOne.Text = ResourceLoader.StringResources.GetString(46982)
        Me.ExtraRadioOne.UseVisualStyleBackColor = True
        Me.GroupBox8.Controls.Add(Me.Label18)
        Me.GroupBox8.Controls.Add(Me.Label11)
        Me.GroupBox8.Controls.Add(Me.TS_JS)
        Me.GroupBox8.Controls.Add(Me.Label10)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox8.Name = CStr(BoxInt(46994))
        Me.GroupBox8.Size = New System.Drawing.Size(424, 96)
        Me.GroupBox8.TabIndex = 33
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = CStr(BoxInt(47016))
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(20, 25)
        Me.Label10.Name = ResourceLoader.StringResources.GetString(30396)
        Me.Label10.Size = New System.Drawing.Size(89, 12)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = ResourceLoader.StringResources.GetString(47052)
        Me.TS_JS.BackColor = ColorSlots.GetValue(ColorSlots.Info)
        Me.TS_JS.Location = New System.Drawing.Point(115, 20)
        Me.TS_JS.Name = CStr(BoxInt(47070))
        Me.TS_JS.Size = New System.Drawing.Size(172, 21)
        Me.TS_JS.TabIndex = 6
        Me.TS_JS.Text = ResourceLoader.StringResources.GetString(47084)
        Me.TS_JS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 52)
        Me.Label11.Name = ResourceLoader.StringResources.GetString(29812)
        Me.Label11.Size = New System.Drawing.Size(413, 12)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = ResourceLoader.StringResources.GetString(47094)
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 73)
        Me.Label18.Name = CStr(BoxInt(47194))
        Me.Label18.Size = New System.Drawing.Size(371, 12)
        Me.Label18.TabIndex = 8
        Me.Label18.Text = CStr(BoxInt(47212))
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(448, 437)
        Me.Controls.Add(Me.TabControl1)
        Me.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Font = New System.Drawing.Font(ResourceLoader.StringResources.GetString(2690), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = CStr(BoxInt(47290))
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceLoader.StringResources.GetString(47302)
        CType(Me.FirstNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecondNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.ThirdNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.ResumeLayout(False)
    End Sub
End Class
