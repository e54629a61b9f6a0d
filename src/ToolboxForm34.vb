Partial Public Class ToolboxForm34
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Command6 = New System.Windows.Forms.Button()
        Me.List2 = New System.Windows.Forms.ListBox()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ExtraLabel = New System.Windows.Forms.Label()
        Me.Command7 = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.Command4 = New System.Windows.Forms.Button()
        Me.Command5 = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.SlButton = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.HL_group1 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Numeric2 = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Numeric1 = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.HighlightLabel2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.FirstLabel = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.HighlightTysLabel = New System.Windows.Forms.Label()
        Me.HL_BJSbutton = New System.Windows.Forms.Button()
        Me.HL_Exit = New System.Windows.Forms.Button()
        Me.HL_Help = New System.Windows.Forms.Button()
        Me.BtxButton = New System.Windows.Forms.Button()
        Me.XtxButton = New System.Windows.Forms.Button()
        Me.Frame2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.HL_group1.SuspendLayout()
        CType(Me.Numeric2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Numeric1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Command6
        '
        Me.Command6.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Command6.Cursor = CursorSlots.RunSlot(CursorSlots.Default)
        Me.Command6.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Command6.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.Command6.Location = New System.Drawing.Point(427, 221)
        Me.Command6.Margin = New System.Windows.Forms.Padding(2)
        Me.Command6.Name = CStr(GetResourceText(378684))
        Me.Command6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command6.Size = New System.Drawing.Size(71, 31)
        Me.Command6.TabIndex = 22
        Me.Command6.Text = CStr(GetResourceText(2838))
        Me.Command6.UseVisualStyleBackColor = False
        '
        'List2
        '
        Me.List2.BackColor = ColorSlots.RunSlot(ColorSlots.Ninth)
        Me.List2.Cursor = CursorSlots.RunSlot(CursorSlots.Default)
        Me.List2.ForeColor = ColorSlots.RunSlot(ColorSlots.WindowText)
        Me.List2.ItemHeight = 12
        Me.List2.Location = New System.Drawing.Point(171, 55)
        Me.List2.Margin = New System.Windows.Forms.Padding(2)
        Me.List2.Name = ResourceStrings.StringTable.MNqA3mNKj59(489132)
        Me.List2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List2.Size = New System.Drawing.Size(173, 196)
        Me.List2.TabIndex = 19
        '
        'List1
        '
        Me.List1.BackColor = ColorSlots.RunSlot(ColorSlots.Ninth)
        Me.List1.Cursor = CursorSlots.RunSlot(CursorSlots.Default)
        Me.List1.ForeColor = ColorSlots.RunSlot(ColorSlots.WindowText)
        Me.List1.ItemHeight = 12
        Me.List1.Location = New System.Drawing.Point(8, 55)
        Me.List1.Margin = New System.Windows.Forms.Padding(2)
        Me.List1.Name = CStr(GetResourceText(20052))
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Size = New System.Drawing.Size(159, 196)
        Me.List1.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Label5.Cursor = CursorSlots.RunSlot(CursorSlots.Hand)
        Me.Label5.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.Label5.Location = New System.Drawing.Point(6, 260)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = CStr(GetResourceText(3026))
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(377, 12)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = ResourceStrings.StringTable.MNqA3mNKj59(489146)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Label4.Cursor = CursorSlots.RunSlot(CursorSlots.Hand)
        Me.Label4.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.Label4.Location = New System.Drawing.Point(189, 37)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = ResourceStrings.StringTable.MNqA3mNKj59(2698)
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = CStr(GetResourceText(489216))
        '
        'Label3
        '
        Me.Label3.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Cursor = CursorSlots.RunSlot(CursorSlots.Default)
        Me.Label3.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.Label3.Location = New System.Drawing.Point(175, 8)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = CStr(GetResourceText(2462))
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(169, 22)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = CStr(GetResourceText(489226))
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Label2.Cursor = CursorSlots.RunSlot(CursorSlots.Hand)
        Me.Label2.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.Label2.Location = New System.Drawing.Point(41, 37)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = CStr(GetResourceText(2496))
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = ResourceStrings.StringTable.MNqA3mNKj59(489248)
        '
        'Label1
        '
        Me.Label1.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Cursor = CursorSlots.RunSlot(CursorSlots.Default)
        Me.Label1.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = ResourceStrings.StringTable.MNqA3mNKj59(2524)
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(159, 22)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = ResourceStrings.StringTable.MNqA3mNKj59(489258)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ExtraLabel
        '
        Me.ExtraLabel.BackColor = ColorSlots.RunSlot(ColorSlots.HotTrack)
        Me.ExtraLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ExtraLabel.Cursor = CursorSlots.RunSlot(CursorSlots.Hand)
        Me.ExtraLabel.ForeColor = ColorSlots.RunSlot(ColorSlots.WindowText)
        Me.ExtraLabel.Location = New System.Drawing.Point(95, 18)
        Me.ExtraLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ExtraLabel.Name = CStr(GetResourceText(359686))
        Me.ExtraLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExtraLabel.Size = New System.Drawing.Size(52, 25)
        Me.ExtraLabel.TabIndex = 8
        '
        'Command7
        '
        Me.Command7.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Command7.Cursor = CursorSlots.RunSlot(CursorSlots.Default)
        Me.Command7.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.Command7.Location = New System.Drawing.Point(6, 16)
        Me.Command7.Margin = New System.Windows.Forms.Padding(2)
        Me.Command7.Name = CStr(GetResourceText(359646))
        Me.Command7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command7.Size = New System.Drawing.Size(85, 29)
        Me.Command7.TabIndex = 30
        Me.Command7.Text = ResourceStrings.StringTable.MNqA3mNKj59(489280)
        Me.Command7.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Command1.Cursor = CursorSlots.RunSlot(CursorSlots.Default)
        Me.Command1.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.Command1.Location = New System.Drawing.Point(351, 61)
        Me.Command1.Margin = New System.Windows.Forms.Padding(2)
        Me.Command1.Name = ResourceStrings.StringTable.MNqA3mNKj59(17876)
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(147, 31)
        Me.Command1.TabIndex = 29
        Me.Command1.Text = ResourceStrings.StringTable.MNqA3mNKj59(489300)
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Command2.Cursor = CursorSlots.RunSlot(CursorSlots.Default)
        Me.Command2.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.Command2.Location = New System.Drawing.Point(351, 93)
        Me.Command2.Margin = New System.Windows.Forms.Padding(2)
        Me.Command2.Name = CStr(GetResourceText(17856))
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(147, 31)
        Me.Command2.TabIndex = 28
        Me.Command2.Text = ResourceStrings.StringTable.MNqA3mNKj59(489330)
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Command3
        '
        Me.Command3.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Command3.Cursor = CursorSlots.RunSlot(CursorSlots.Default)
        Me.Command3.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.Command3.Location = New System.Drawing.Point(351, 125)
        Me.Command3.Margin = New System.Windows.Forms.Padding(2)
        Me.Command3.Name = CStr(GetResourceText(20000))
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.Size = New System.Drawing.Size(147, 31)
        Me.Command3.TabIndex = 27
        Me.Command3.Text = ResourceStrings.StringTable.MNqA3mNKj59(489352)
        Me.Command3.UseVisualStyleBackColor = False
        '
        'Command4
        '
        Me.Command4.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Command4.Cursor = CursorSlots.RunSlot(CursorSlots.Default)
        Me.Command4.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.Command4.Location = New System.Drawing.Point(351, 157)
        Me.Command4.Margin = New System.Windows.Forms.Padding(2)
        Me.Command4.Name = ResourceStrings.StringTable.MNqA3mNKj59(19964)
        Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command4.Size = New System.Drawing.Size(147, 31)
        Me.Command4.TabIndex = 26
        Me.Command4.Text = CStr(GetResourceText(489374))
        Me.Command4.UseVisualStyleBackColor = False
        '
        'Command5
        '
        Me.Command5.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Command5.Cursor = CursorSlots.RunSlot(CursorSlots.Default)
        Me.Command5.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.Command5.Location = New System.Drawing.Point(351, 189)
        Me.Command5.Margin = New System.Windows.Forms.Padding(2)
        Me.Command5.Name = ResourceStrings.StringTable.MNqA3mNKj59(378722)
        Me.Command5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command5.Size = New System.Drawing.Size(147, 31)
        Me.Command5.TabIndex = 25
        Me.Command5.Text = ResourceStrings.StringTable.MNqA3mNKj59(489396)
        Me.Command5.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Frame2.Controls.Add(Me.ExtraLabel)
        Me.Frame2.Controls.Add(Me.Command7)
        Me.Frame2.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.Frame2.Location = New System.Drawing.Point(348, 6)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame2.Name = ResourceStrings.StringTable.MNqA3mNKj59(17896)
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(150, 50)
        Me.Frame2.TabIndex = 23
        Me.Frame2.TabStop = False
        Me.Frame2.Text = ResourceStrings.StringTable.MNqA3mNKj59(489418)
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(181, 25)
        Me.Button18.Margin = New System.Windows.Forms.Padding(2)
        Me.Button18.Name = ResourceStrings.StringTable.MNqA3mNKj59(489434)
        Me.Button18.Size = New System.Drawing.Size(20, 22)
        Me.Button18.TabIndex = 28
        Me.Button18.Text = ResourceStrings.StringTable.MNqA3mNKj59(7040)
        Me.ToolTip1.SetToolTip(Me.Button18, ResourceStrings.StringTable.MNqA3mNKj59(273772))
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(409, 26)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.Button2.Name = ResourceStrings.StringTable.MNqA3mNKj59(489448)
        Me.Button2.Size = New System.Drawing.Size(20, 22)
        Me.Button2.TabIndex = 31
        Me.Button2.Text = CStr(GetResourceText(7040))
        Me.ToolTip1.SetToolTip(Me.Button2, CStr(GetResourceText(273772)))
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Button1.Cursor = CursorSlots.RunSlot(CursorSlots.Default)
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.Button1.Location = New System.Drawing.Point(350, 221)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = CStr(GetResourceText(2752))
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(76, 31)
        Me.Button1.TabIndex = 31
        Me.Button1.Text = CStr(GetResourceText(2804))
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Label6.Cursor = CursorSlots.RunSlot(CursorSlots.Hand)
        Me.Label6.Font = New System.Drawing.Font(CStr(GetResourceText(2690)), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = ColorSlots.RunSlot(ColorSlots.Blue)
        Me.Label6.Location = New System.Drawing.Point(14, 15)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = ResourceStrings.StringTable.MNqA3mNKj59(2570)
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(475, 31)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = ResourceStrings.StringTable.MNqA3mNKj59(489462)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LinkLabel2)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.LinkLabel1)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 275)
        Me.GroupBox1.Name = ResourceStrings.StringTable.MNqA3mNKj59(2296)
        Me.GroupBox1.Size = New System.Drawing.Size(495, 92)
        Me.GroupBox1.TabIndex = 33
        Me.GroupBox1.TabStop = False
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(422, 44)
        Me.LinkLabel2.Name = CStr(GetResourceText(2954))
        Me.LinkLabel2.Size = New System.Drawing.Size(65, 12)
        Me.LinkLabel2.TabIndex = 30
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = CStr(GetResourceText(360806))
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = ColorSlots.RunSlot(ColorSlots.HotTrack)
        Me.Label8.Location = New System.Drawing.Point(10, 45)
        Me.Label8.Name = ResourceStrings.StringTable.MNqA3mNKj59(6898)
        Me.Label8.Size = New System.Drawing.Size(413, 12)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = ResourceStrings.StringTable.MNqA3mNKj59(489582)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 67)
        Me.Label9.Name = CStr(GetResourceText(6802))
        Me.Label9.Size = New System.Drawing.Size(305, 12)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = ResourceStrings.StringTable.MNqA3mNKj59(489654)
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(326, 68)
        Me.LinkLabel1.Name = CStr(GetResourceText(2990))
        Me.LinkLabel1.Size = New System.Drawing.Size(53, 12)
        Me.LinkLabel1.TabIndex = 28
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = ResourceStrings.StringTable.MNqA3mNKj59(329770)
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ItemSize = New System.Drawing.Size(60, 25)
        Me.TabControl1.Location = New System.Drawing.Point(5, 5)
        Me.TabControl1.Name = ResourceStrings.StringTable.MNqA3mNKj59(7320)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(510, 404)
        Me.TabControl1.TabIndex = 34
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = ColorSlots.RunSlot(ColorSlots.Window)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Frame2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Command5)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.Command4)
        Me.TabPage1.Controls.Add(Me.Command6)
        Me.TabPage1.Controls.Add(Me.Command3)
        Me.TabPage1.Controls.Add(Me.List2)
        Me.TabPage1.Controls.Add(Me.Command2)
        Me.TabPage1.Controls.Add(Me.List1)
        Me.TabPage1.Controls.Add(Me.Command1)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = CStr(GetResourceText(7346))
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(502, 371)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = ResourceStrings.StringTable.MNqA3mNKj59(28226)
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = ColorSlots.RunSlot(ColorSlots.Window)
        Me.TabPage2.Controls.Add(Me.SlButton)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.HL_group1)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.HL_Exit)
        Me.TabPage2.Controls.Add(Me.HL_Help)
        Me.TabPage2.Controls.Add(Me.BtxButton)
        Me.TabPage2.Controls.Add(Me.XtxButton)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = CStr(GetResourceText(7446))
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(502, 371)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = ResourceStrings.StringTable.MNqA3mNKj59(489708)
        '
        'SlButton
        '
        Me.SlButton.BackColor = ColorSlots.RunSlot(ColorSlots.ButtonFace)
        Me.SlButton.Font = New System.Drawing.Font(CStr(GetResourceText(2690)), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SlButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SlButton.Location = New System.Drawing.Point(14, 325)
        Me.SlButton.Name = CStr(GetResourceText(489732))
        Me.SlButton.Size = New System.Drawing.Size(80, 35)
        Me.SlButton.TabIndex = 29
        Me.SlButton.Text = CStr(GetResourceText(35560))
        Me.SlButton.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 201)
        Me.GroupBox3.Name = ResourceStrings.StringTable.MNqA3mNKj59(2854)
        Me.GroupBox3.Size = New System.Drawing.Size(488, 118)
        Me.GroupBox3.TabIndex = 28
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = ResourceStrings.StringTable.MNqA3mNKj59(20602)
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Label22.Cursor = CursorSlots.RunSlot(CursorSlots.Hand)
        Me.Label22.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.Label22.Location = New System.Drawing.Point(11, 95)
        Me.Label22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label22.Name = CStr(GetResourceText(137358))
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(413, 12)
        Me.Label22.TabIndex = 37
        Me.Label22.Text = CStr(GetResourceText(489746))
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Label21.Cursor = CursorSlots.RunSlot(CursorSlots.Hand)
        Me.Label21.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.Label21.Location = New System.Drawing.Point(11, 69)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = CStr(GetResourceText(138508))
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(425, 12)
        Me.Label21.TabIndex = 36
        Me.Label21.Text = ResourceStrings.StringTable.MNqA3mNKj59(489820)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Label19.Cursor = CursorSlots.RunSlot(CursorSlots.Hand)
        Me.Label19.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.Label19.Location = New System.Drawing.Point(10, 43)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = ResourceStrings.StringTable.MNqA3mNKj59(55850)
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(413, 12)
        Me.Label19.TabIndex = 35
        Me.Label19.Text = CStr(GetResourceText(489894))
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.Label20.Cursor = CursorSlots.RunSlot(CursorSlots.Hand)
        Me.Label20.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.Label20.Location = New System.Drawing.Point(11, 17)
        Me.Label20.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label20.Name = CStr(GetResourceText(57006))
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(449, 12)
        Me.Label20.TabIndex = 34
        Me.Label20.Text = CStr(GetResourceText(489966))
        '
        'HL_group1
        '
        Me.HL_group1.Controls.Add(Me.Label16)
        Me.HL_group1.Controls.Add(Me.Numeric2)
        Me.HL_group1.Controls.Add(Me.Label17)
        Me.HL_group1.Controls.Add(Me.Label15)
        Me.HL_group1.Controls.Add(Me.Numeric1)
        Me.HL_group1.Controls.Add(Me.Label12)
        Me.HL_group1.Controls.Add(Me.Button2)
        Me.HL_group1.Controls.Add(Me.Label13)
        Me.HL_group1.Controls.Add(Me.HighlightLabel2)
        Me.HL_group1.Controls.Add(Me.Button18)
        Me.HL_group1.Controls.Add(Me.Label7)
        Me.HL_group1.Controls.Add(Me.FirstLabel)
        Me.HL_group1.Location = New System.Drawing.Point(6, 19)
        Me.HL_group1.Name = ResourceStrings.StringTable.MNqA3mNKj59(490050)
        Me.HL_group1.Size = New System.Drawing.Size(489, 104)
        Me.HL_group1.TabIndex = 27
        Me.HL_group1.TabStop = False
        Me.HL_group1.Text = ResourceStrings.StringTable.MNqA3mNKj59(490072)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(413, 75)
        Me.Label16.Name = CStr(GetResourceText(30594))
        Me.Label16.Size = New System.Drawing.Size(17, 12)
        Me.Label16.TabIndex = 37
        Me.Label16.Text = CStr(GetResourceText(30720))
        '
        'Numeric2
        '
        Me.Numeric2.Location = New System.Drawing.Point(353, 72)
        Me.Numeric2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Numeric2.Name = CStr(GetResourceText(490124))
        Me.Numeric2.Size = New System.Drawing.Size(51, 21)
        Me.Numeric2.TabIndex = 36
        Me.Numeric2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Numeric2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(234, 75)
        Me.Label17.Name = ResourceStrings.StringTable.MNqA3mNKj59(30482)
        Me.Label17.Size = New System.Drawing.Size(125, 12)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = ResourceStrings.StringTable.MNqA3mNKj59(490138)
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(184, 75)
        Me.Label15.Name = ResourceStrings.StringTable.MNqA3mNKj59(30702)
        Me.Label15.Size = New System.Drawing.Size(17, 12)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = CStr(GetResourceText(6914))
        '
        'Numeric1
        '
        Me.Numeric1.Location = New System.Drawing.Point(124, 72)
        Me.Numeric1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Numeric1.Name = ResourceStrings.StringTable.MNqA3mNKj59(490162)
        Me.Numeric1.Size = New System.Drawing.Size(51, 21)
        Me.Numeric1.TabIndex = 33
        Me.Numeric1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Numeric1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(16, 75)
        Me.Label12.Name = ResourceStrings.StringTable.MNqA3mNKj59(30844)
        Me.Label12.Size = New System.Drawing.Size(113, 12)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = ResourceStrings.StringTable.MNqA3mNKj59(490176)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(234, 30)
        Me.Label13.Name = CStr(GetResourceText(30800))
        Me.Label13.Size = New System.Drawing.Size(35, 12)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = CStr(GetResourceText(490198))
        '
        'HighlightLabel2
        '
        Me.HighlightLabel2.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.HighlightLabel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.HighlightLabel2.Cursor = CursorSlots.RunSlot(CursorSlots.Default)
        Me.HighlightLabel2.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.HighlightLabel2.Location = New System.Drawing.Point(274, 26)
        Me.HighlightLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.HighlightLabel2.Name = CStr(GetResourceText(490208))
        Me.HighlightLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HighlightLabel2.Size = New System.Drawing.Size(130, 22)
        Me.HighlightLabel2.TabIndex = 29
        Me.HighlightLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(16, 29)
        Me.Label7.Name = ResourceStrings.StringTable.MNqA3mNKj59(7160)
        Me.Label7.Size = New System.Drawing.Size(35, 12)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = ResourceStrings.StringTable.MNqA3mNKj59(490222)
        '
        'FirstLabel
        '
        Me.FirstLabel.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.FirstLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FirstLabel.Cursor = CursorSlots.RunSlot(CursorSlots.Default)
        Me.FirstLabel.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.FirstLabel.Location = New System.Drawing.Point(56, 25)
        Me.FirstLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.FirstLabel.Name = ResourceStrings.StringTable.MNqA3mNKj59(490232)
        Me.FirstLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstLabel.Size = New System.Drawing.Size(119, 22)
        Me.FirstLabel.TabIndex = 25
        Me.FirstLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.HighlightTysLabel)
        Me.GroupBox2.Controls.Add(Me.HL_BJSbutton)
        Me.GroupBox2.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 135)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Name = CStr(GetResourceText(2548))
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(489, 60)
        Me.GroupBox2.TabIndex = 24
        Me.GroupBox2.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 25)
        Me.Label18.Name = CStr(GetResourceText(47194))
        Me.Label18.Size = New System.Drawing.Size(101, 12)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = ResourceStrings.StringTable.MNqA3mNKj59(490246)
        '
        'HighlightTysLabel
        '
        Me.HighlightTysLabel.BackColor = ColorSlots.RunSlot(ColorSlots.HotTrack)
        Me.HighlightTysLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HighlightTysLabel.Cursor = CursorSlots.RunSlot(CursorSlots.Hand)
        Me.HighlightTysLabel.ForeColor = ColorSlots.RunSlot(ColorSlots.WindowText)
        Me.HighlightTysLabel.Location = New System.Drawing.Point(274, 22)
        Me.HighlightTysLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.HighlightTysLabel.Name = ResourceStrings.StringTable.MNqA3mNKj59(490266)
        Me.HighlightTysLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HighlightTysLabel.Size = New System.Drawing.Size(156, 25)
        Me.HighlightTysLabel.TabIndex = 8
        '
        'HL_BJSbutton
        '
        Me.HL_BJSbutton.BackColor = ColorSlots.RunSlot(ColorSlots.Control)
        Me.HL_BJSbutton.Cursor = CursorSlots.RunSlot(CursorSlots.Default)
        Me.HL_BJSbutton.ForeColor = ColorSlots.RunSlot(ColorSlots.ControlText)
        Me.HL_BJSbutton.Location = New System.Drawing.Point(124, 18)
        Me.HL_BJSbutton.Margin = New System.Windows.Forms.Padding(2)
        Me.HL_BJSbutton.Name = CStr(GetResourceText(490282))
        Me.HL_BJSbutton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_BJSbutton.Size = New System.Drawing.Size(142, 29)
        Me.HL_BJSbutton.TabIndex = 30
        Me.HL_BJSbutton.Text = CStr(GetResourceText(489280))
        Me.HL_BJSbutton.UseVisualStyleBackColor = False
        '
        'HL_Exit
        '
        Me.HL_Exit.Location = New System.Drawing.Point(416, 325)
        Me.HL_Exit.Name = ResourceStrings.StringTable.MNqA3mNKj59(490310)
        Me.HL_Exit.Size = New System.Drawing.Size(80, 35)
        Me.HL_Exit.TabIndex = 4
        Me.HL_Exit.Text = CStr(GetResourceText(2838))
        Me.HL_Exit.UseVisualStyleBackColor = True
        '
        'HL_Help
        '
        Me.HL_Help.Location = New System.Drawing.Point(330, 325)
        Me.HL_Help.Name = ResourceStrings.StringTable.MNqA3mNKj59(490328)
        Me.HL_Help.Size = New System.Drawing.Size(80, 35)
        Me.HL_Help.TabIndex = 3
        Me.HL_Help.Text = ResourceStrings.StringTable.MNqA3mNKj59(2804)
        Me.HL_Help.UseVisualStyleBackColor = True
        '
        'BtxButton
        '
        Me.BtxButton.Location = New System.Drawing.Point(218, 325)
        Me.BtxButton.Name = ResourceStrings.StringTable.MNqA3mNKj59(490346)
        Me.BtxButton.Size = New System.Drawing.Size(106, 35)
        Me.BtxButton.TabIndex = 2
        Me.BtxButton.Text = ResourceStrings.StringTable.MNqA3mNKj59(489396)
        Me.BtxButton.UseVisualStyleBackColor = True
        '
        'XtxButton
        '
        Me.XtxButton.Location = New System.Drawing.Point(106, 325)
        Me.XtxButton.Name = CStr(GetResourceText(490362))
        Me.XtxButton.Size = New System.Drawing.Size(106, 35)
        Me.XtxButton.TabIndex = 1
        Me.XtxButton.Text = CStr(GetResourceText(489374))
        Me.XtxButton.UseVisualStyleBackColor = True
        '
        'ToolboxForm34
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Command6
        Me.ClientSize = New System.Drawing.Size(516, 411)
        Me.Controls.Add(Me.TabControl1)
        Me.Cursor = CursorSlots.RunSlot(CursorSlots.Default)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ResourceStrings.StringTable.MNqA3mNKj59(490378)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = CStr(GetResourceText(490388))
        Me.Frame2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.HL_group1.ResumeLayout(False)
        Me.HL_group1.PerformLayout()
        CType(Me.Numeric2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Numeric1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
