Partial Class ToolboxForm18
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._componentContainer = New System.ComponentModel.Container
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me._componentContainer)
        Me.bDY = New System.Windows.Forms.Button
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.cPrint = New System.Windows.Forms.ComboBox
        Me.bPDF = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.BHtip = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.PreviewPicture = New System.Windows.Forms.PictureBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel
        Me.Label7 = New System.Windows.Forms.Label
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PreviewPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(384, 306)
        Me.Button1.Name = CStr(LookupResource(2752))
        Me.Button1.Size = New System.Drawing.Size(95, 29)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = ResourceLoader.StringResources.GetString(2838)
        Me.ToolTip1.SetToolTip(Me.Button1, ResourceLoader.StringResources.GetString(65164))
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(223, 305)
        Me.Button2.Name = ResourceLoader.StringResources.GetString(2786)
        Me.Button2.Size = New System.Drawing.Size(75, 29)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = ResourceLoader.StringResources.GetString(2804)
        Me.ToolTip1.SetToolTip(Me.Button2, ResourceLoader.StringResources.GetString(52472))
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(305, 305)
        Me.Button3.Name = CStr(LookupResource(2820))
        Me.Button3.Size = New System.Drawing.Size(73, 29)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = CStr(LookupResource(101416))
        Me.ToolTip1.SetToolTip(Me.Button3, CStr(LookupResource(101432)))
        Me.Button3.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(12, 51)
        Me.ListBox1.Name = CStr(LookupResource(60746))
        Me.ListBox1.Size = New System.Drawing.Size(72, 88)
        Me.ListBox1.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 14)
        Me.Label1.Name = ResourceLoader.StringResources.GetString(2524)
        Me.Label1.Size = New System.Drawing.Size(191, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = ResourceLoader.StringResources.GetString(101444)
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(221, 11)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = ResourceLoader.StringResources.GetString(20466)
        Me.NumericUpDown1.Size = New System.Drawing.Size(36, 21)
        Me.NumericUpDown1.TabIndex = 5
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown1, CStr(LookupResource(101480)))
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(264, 14)
        Me.Label2.Name = ResourceLoader.StringResources.GetString(2496)
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = ResourceLoader.StringResources.GetString(101542)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 15)
        Me.Label3.Name = ResourceLoader.StringResources.GetString(2462)
        Me.Label3.Size = New System.Drawing.Size(137, 24)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = CStr(LookupResource(101552))
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(90, 114)
        Me.Button10.Name = ResourceLoader.StringResources.GetString(60556)
        Me.Button10.Size = New System.Drawing.Size(79, 28)
        Me.Button10.TabIndex = 26
        Me.Button10.Text = CStr(LookupResource(101600))
        Me.ToolTip1.SetToolTip(Me.Button10, ResourceLoader.StringResources.GetString(101616))
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(90, 82)
        Me.Button9.Name = ResourceLoader.StringResources.GetString(60642)
        Me.Button9.Size = New System.Drawing.Size(79, 28)
        Me.Button9.TabIndex = 25
        Me.Button9.Text = CStr(LookupResource(42748))
        Me.ToolTip1.SetToolTip(Me.Button9, ResourceLoader.StringResources.GetString(101660))
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(90, 48)
        Me.Button5.Name = ResourceLoader.StringResources.GetString(7022)
        Me.Button5.Size = New System.Drawing.Size(79, 28)
        Me.Button5.TabIndex = 24
        Me.Button5.Text = CStr(LookupResource(101688))
        Me.ToolTip1.SetToolTip(Me.Button5, CStr(LookupResource(101704)))
        Me.Button5.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = ResourceLoader.StringResources.GetString(3290)
        '
        'bDY
        '
        Me.bDY.Location = New System.Drawing.Point(9, 305)
        Me.bDY.Name = CStr(LookupResource(101732))
        Me.bDY.Size = New System.Drawing.Size(100, 29)
        Me.bDY.TabIndex = 33
        Me.bDY.Text = CStr(LookupResource(101742))
        Me.ToolTip1.SetToolTip(Me.bDY, CStr(LookupResource(101762)))
        Me.bDY.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(180, 51)
        Me.LinkLabel1.Name = ResourceLoader.StringResources.GetString(2990)
        Me.LinkLabel1.Size = New System.Drawing.Size(53, 12)
        Me.LinkLabel1.TabIndex = 33
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = ResourceLoader.StringResources.GetString(101802)
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, CStr(LookupResource(101814)))
        '
        'cPrint
        '
        Me.cPrint.BackColor = ColorSlots.Control()
        Me.cPrint.Cursor = CursorSlots.Default()
        Me.cPrint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cPrint.FormattingEnabled = True
        Me.cPrint.Location = New System.Drawing.Point(114, 264)
        Me.cPrint.Name = ResourceLoader.StringResources.GetString(101874)
        Me.cPrint.Size = New System.Drawing.Size(368, 20)
        Me.cPrint.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.cPrint, ResourceLoader.StringResources.GetString(101890))
        '
        'bPDF
        '
        Me.bPDF.Location = New System.Drawing.Point(113, 305)
        Me.bPDF.Name = CStr(LookupResource(101942))
        Me.bPDF.Size = New System.Drawing.Size(104, 29)
        Me.bPDF.TabIndex = 38
        Me.bPDF.Text = CStr(LookupResource(101954))
        Me.ToolTip1.SetToolTip(Me.bPDF, ResourceLoader.StringResources.GetString(101980))
        Me.bPDF.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 93)
        Me.Label4.Name = CStr(LookupResource(2698))
        Me.Label4.Size = New System.Drawing.Size(101, 12)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = ResourceLoader.StringResources.GetString(102032)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 124)
        Me.Label5.Name = CStr(LookupResource(3026))
        Me.Label5.Size = New System.Drawing.Size(101, 12)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = ResourceLoader.StringResources.GetString(102052)
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(115, 87)
        Me.ComboBox1.Name = ResourceLoader.StringResources.GetString(2318)
        Me.ComboBox1.Size = New System.Drawing.Size(139, 20)
        Me.ComboBox1.TabIndex = 29
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(115, 121)
        Me.ComboBox2.Name = ResourceLoader.StringResources.GetString(2340)
        Me.ComboBox2.Size = New System.Drawing.Size(139, 20)
        Me.ComboBox2.TabIndex = 30
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LinkLabel1)
        Me.GroupBox1.Controls.Add(Me.BHtip)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ComboBox2)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(190, 31)
        Me.GroupBox1.Name = CStr(LookupResource(2296))
        Me.GroupBox1.Size = New System.Drawing.Size(292, 151)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        '
        'BHtip
        '
        Me.BHtip.AutoSize = True
        Me.BHtip.Location = New System.Drawing.Point(8, 51)
        Me.BHtip.Name = ResourceLoader.StringResources.GetString(102072)
        Me.BHtip.Size = New System.Drawing.Size(125, 12)
        Me.BHtip.TabIndex = 32
        Me.BHtip.Text = ResourceLoader.StringResources.GetString(102086)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font(CStr(LookupResource(2690)), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = ColorSlots.HotTrack()
        Me.Label6.Location = New System.Drawing.Point(8, 18)
        Me.Label6.Name = ResourceLoader.StringResources.GetString(2570)
        Me.Label6.Size = New System.Drawing.Size(240, 12)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = CStr(LookupResource(102110))
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button10)
        Me.GroupBox2.Controls.Add(Me.ListBox1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Button9)
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 31)
        Me.GroupBox2.Name = ResourceLoader.StringResources.GetString(2548)
        Me.GroupBox2.Size = New System.Drawing.Size(180, 151)
        Me.GroupBox2.TabIndex = 32
        Me.GroupBox2.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ItemSize = New System.Drawing.Size(84, 25)
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = CStr(LookupResource(7320))
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(495, 375)
        Me.TabControl1.TabIndex = 34
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = ColorSlots.Window()
        Me.TabPage1.Controls.Add(Me.bPDF)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.cPrint)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.ProgressBar1)
        Me.TabPage1.Controls.Add(Me.NumericUpDown1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.bDY)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = CStr(LookupResource(7346))
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(487, 342)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = ResourceLoader.StringResources.GetString(102152)
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button6)
        Me.GroupBox3.Controls.Add(Me.PreviewPicture)
        Me.GroupBox3.Controls.Add(Me.CheckBox2)
        Me.GroupBox3.Controls.Add(Me.CheckBox1)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 189)
        Me.GroupBox3.Name = CStr(LookupResource(2854))
        Me.GroupBox3.Size = New System.Drawing.Size(476, 70)
        Me.GroupBox3.TabIndex = 37
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = ResourceLoader.StringResources.GetString(102168)
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(321, 13)
        Me.Button6.Name = CStr(LookupResource(48410))
        Me.Button6.Size = New System.Drawing.Size(117, 29)
        Me.Button6.TabIndex = 36
        Me.Button6.Text = ResourceLoader.StringResources.GetString(102178)
        Me.Button6.UseVisualStyleBackColor = True
        '
        'PreviewPicture
        '
        Me.PreviewPicture.BackColor = ArgbColor.FromArgb(0, 217, 217, 217)
        Me.PreviewPicture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PreviewPicture.Location = New System.Drawing.Point(184, 14)
        Me.PreviewPicture.Name = CStr(LookupResource(102200))
        Me.PreviewPicture.Size = New System.Drawing.Size(131, 28)
        Me.PreviewPicture.TabIndex = 35
        Me.PreviewPicture.TabStop = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(11, 21)
        Me.CheckBox2.Name = ResourceLoader.StringResources.GetString(52074)
        Me.CheckBox2.Size = New System.Drawing.Size(168, 16)
        Me.CheckBox2.TabIndex = 2
        Me.CheckBox2.Text = CStr(LookupResource(102208))
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(12, 47)
        Me.CheckBox1.Name = CStr(LookupResource(12528))
        Me.CheckBox1.Size = New System.Drawing.Size(132, 16)
        Me.CheckBox1.TabIndex = 1
        Me.CheckBox1.Text = ResourceLoader.StringResources.GetString(102236)
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 268)
        Me.Label8.Name = ResourceLoader.StringResources.GetString(6898)
        Me.Label8.Size = New System.Drawing.Size(77, 12)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = ResourceLoader.StringResources.GetString(102258)
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(9, 290)
        Me.ProgressBar1.Maximum = 1000000
        Me.ProgressBar1.Name = CStr(LookupResource(2662))
        Me.ProgressBar1.Size = New System.Drawing.Size(473, 12)
        Me.ProgressBar1.TabIndex = 34
        Me.ProgressBar1.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = ColorSlots.Window()
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.LinkLabel7)
        Me.TabPage2.Controls.Add(Me.LinkLabel6)
        Me.TabPage2.Controls.Add(Me.LinkLabel5)
        Me.TabPage2.Controls.Add(Me.LinkLabel4)
        Me.TabPage2.Controls.Add(Me.LinkLabel3)
        Me.TabPage2.Controls.Add(Me.LinkLabel2)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = ResourceLoader.StringResources.GetString(7446)
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(487, 342)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = CStr(LookupResource(102274))
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(13, 244)
        Me.Label14.Name = ResourceLoader.StringResources.GetString(30744)
        Me.Label14.Size = New System.Drawing.Size(191, 24)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = CStr(LookupResource(102294))
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(13, 200)
        Me.Label13.Name = ResourceLoader.StringResources.GetString(30800)
        Me.Label13.Size = New System.Drawing.Size(233, 24)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = CStr(LookupResource(102386))
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(13, 149)
        Me.Label12.Name = CStr(LookupResource(30844))
        Me.Label12.Size = New System.Drawing.Size(185, 24)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = ResourceLoader.StringResources.GetString(102482)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(13, 97)
        Me.Label11.Name = CStr(LookupResource(29812))
        Me.Label11.Size = New System.Drawing.Size(185, 24)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = CStr(LookupResource(102556))
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 44)
        Me.Label10.Name = CStr(LookupResource(30396))
        Me.Label10.Size = New System.Drawing.Size(275, 12)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = ResourceLoader.StringResources.GetString(102626)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 7)
        Me.Label9.Name = CStr(LookupResource(6802))
        Me.Label9.Size = New System.Drawing.Size(287, 12)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = CStr(LookupResource(102688))
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(27, 68)
        Me.LinkLabel2.Name = ResourceLoader.StringResources.GetString(2954)
        Me.LinkLabel2.Size = New System.Drawing.Size(161, 12)
        Me.LinkLabel2.TabIndex = 6
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = CStr(LookupResource(102744))
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(213, 68)
        Me.LinkLabel3.Name = CStr(LookupResource(2918))
        Me.LinkLabel3.Size = New System.Drawing.Size(155, 12)
        Me.LinkLabel3.TabIndex = 7
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = ResourceLoader.StringResources.GetString(102782)
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Location = New System.Drawing.Point(213, 109)
        Me.LinkLabel4.Name = CStr(LookupResource(2876))
        Me.LinkLabel4.Size = New System.Drawing.Size(101, 12)
        Me.LinkLabel4.TabIndex = 8
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = CStr(LookupResource(102818))
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Location = New System.Drawing.Point(213, 161)
        Me.LinkLabel5.Name = ResourceLoader.StringResources.GetString(2362)
        Me.LinkLabel5.Size = New System.Drawing.Size(77, 12)
        Me.LinkLabel5.TabIndex = 9
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = ResourceLoader.StringResources.GetString(102838)
        '
        'LinkLabel6
        '
        Me.LinkLabel6.AutoSize = True
        Me.LinkLabel6.Location = New System.Drawing.Point(213, 217)
        Me.LinkLabel6.Name = ResourceLoader.StringResources.GetString(3056)
        Me.LinkLabel6.Size = New System.Drawing.Size(101, 12)
        Me.LinkLabel6.TabIndex = 10
        Me.LinkLabel6.TabStop = True
        Me.LinkLabel6.Text = ResourceLoader.StringResources.GetString(102854)
        '
        'LinkLabel7
        '
        Me.LinkLabel7.AutoSize = True
        Me.LinkLabel7.Location = New System.Drawing.Point(219, 253)
        Me.LinkLabel7.Name = ResourceLoader.StringResources.GetString(102874)
        Me.LinkLabel7.Size = New System.Drawing.Size(101, 12)
        Me.LinkLabel7.TabIndex = 11
        Me.LinkLabel7.TabStop = True
        Me.LinkLabel7.Text = ResourceLoader.StringResources.GetString(63622)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font(CStr(LookupResource(2690)), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.Location = New System.Drawing.Point(13, 285)
        Me.Label7.Name = ResourceLoader.StringResources.GetString(7160)
        Me.Label7.Size = New System.Drawing.Size(460, 36)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = ResourceLoader.StringResources.GetString(102898)
        '
        'ToolboxForm18
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(498, 380)
        Me.Controls.Add(Me.TabControl1)
        Me.Cursor = CursorSlots.Default()
        Me.Font = New System.Drawing.Font(CStr(LookupResource(2690)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = CStr(LookupResource(102992))
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = CStr(LookupResource(102152))
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PreviewPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
