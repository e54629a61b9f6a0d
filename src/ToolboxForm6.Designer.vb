Imports ExcelTools
Partial Public Class ToolboxForm6
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    'Windows 窗体设计器所必需的
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents HzCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _chkKY As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FirstInputBox = New System.Windows.Forms.TextBox()
        Me.FirstInputScrollBar = New System.Windows.Forms.VScrollBar()
        Me.EndValueBox = New System.Windows.Forms.TextBox()
        Me.EndValueScroll = New System.Windows.Forms.VScrollBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SecondTextBox = New System.Windows.Forms.TextBox()
        Me.FirstTextScroll = New System.Windows.Forms.VScrollBar()
        Me.FirstTextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.SecondTextScroll = New System.Windows.Forms.VScrollBar()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.HzCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me._cQCYY = New System.Windows.Forms.CheckBox()
        Me._chkKY = New System.Windows.Forms.CheckBox()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(389, 286)
        Me.Command2.Margin = New System.Windows.Forms.Padding(2)
        Me.Command2.Name = CStr(GetResourceString(17856))
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(84, 31)
        Me.Command2.TabIndex = 22
        Me.Command2.Text = ResourceLoader.StringResources.GetString(2838)
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(40, 286)
        Me.Command1.Margin = New System.Windows.Forms.Padding(2)
        Me.Command1.Name = ResourceLoader.StringResources.GetString(17876)
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(135, 31)
        Me.Command1.TabIndex = 21
        Me.Command1.Text = ResourceLoader.StringResources.GetString(52240)
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(79, 17)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = CStr(GetResourceString(2462))
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = CStr(GetResourceString(52282))
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(4, 17)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = ResourceLoader.StringResources.GetString(2524)
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = CStr(GetResourceString(52288))
        '
        'FirstInputBox
        '
        Me.FirstInputBox.AcceptsReturn = True
        Me.FirstInputBox.BackColor = System.Drawing.SystemColors.Window
        Me.FirstInputBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FirstInputBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FirstInputBox.Location = New System.Drawing.Point(22, 14)
        Me.FirstInputBox.Margin = New System.Windows.Forms.Padding(2)
        Me.FirstInputBox.MaxLength = 0
        Me.FirstInputBox.Name = ResourceLoader.StringResources.GetString(28484)
        Me.FirstInputBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstInputBox.Size = New System.Drawing.Size(44, 21)
        Me.FirstInputBox.TabIndex = 13
        Me.FirstInputBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FirstInputScrollBar
        '
        Me.FirstInputScrollBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstInputScrollBar.LargeChange = 1
        Me.FirstInputScrollBar.Location = New System.Drawing.Point(64, 14)
        Me.FirstInputScrollBar.Maximum = 32767
        Me.FirstInputScrollBar.Minimum = 2
        Me.FirstInputScrollBar.Name = ResourceLoader.StringResources.GetString(52294)
        Me.FirstInputScrollBar.Size = New System.Drawing.Size(13, 20)
        Me.FirstInputScrollBar.TabIndex = 12
        Me.FirstInputScrollBar.TabStop = True
        Me.FirstInputScrollBar.Value = 2
        '
        'EndValueBox
        '
        Me.EndValueBox.AcceptsReturn = True
        Me.EndValueBox.BackColor = System.Drawing.SystemColors.Window
        Me.EndValueBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EndValueBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EndValueBox.Location = New System.Drawing.Point(96, 14)
        Me.EndValueBox.Margin = New System.Windows.Forms.Padding(2)
        Me.EndValueBox.MaxLength = 0
        Me.EndValueBox.Name = ResourceLoader.StringResources.GetString(28540)
        Me.EndValueBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EndValueBox.Size = New System.Drawing.Size(44, 21)
        Me.EndValueBox.TabIndex = 11
        Me.EndValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EndValueScroll
        '
        Me.EndValueScroll.Cursor = System.Windows.Forms.Cursors.Default
        Me.EndValueScroll.LargeChange = 1
        Me.EndValueScroll.Location = New System.Drawing.Point(139, 12)
        Me.EndValueScroll.Maximum = 32767
        Me.EndValueScroll.Minimum = 2
        Me.EndValueScroll.Name = CStr(GetResourceString(52304))
        Me.EndValueScroll.Size = New System.Drawing.Size(13, 20)
        Me.EndValueScroll.TabIndex = 10
        Me.EndValueScroll.TabStop = True
        Me.EndValueScroll.Value = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(4, 17)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = CStr(GetResourceString(2698))
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = CStr(GetResourceString(52288))
        '
        'SecondTextBox
        '
        Me.SecondTextBox.AcceptsReturn = True
        Me.SecondTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.SecondTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SecondTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SecondTextBox.Location = New System.Drawing.Point(98, 14)
        Me.SecondTextBox.Margin = New System.Windows.Forms.Padding(2)
        Me.SecondTextBox.MaxLength = 0
        Me.SecondTextBox.Name = ResourceLoader.StringResources.GetString(52314)
        Me.SecondTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondTextBox.Size = New System.Drawing.Size(47, 21)
        Me.SecondTextBox.TabIndex = 6
        Me.SecondTextBox.Text = ResourceLoader.StringResources.GetString(11056)
        Me.SecondTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FirstTextScroll
        '
        Me.FirstTextScroll.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstTextScroll.LargeChange = 1
        Me.FirstTextScroll.Location = New System.Drawing.Point(68, 14)
        Me.FirstTextScroll.Maximum = 32767
        Me.FirstTextScroll.Minimum = 1
        Me.FirstTextScroll.Name = CStr(GetResourceString(52322))
        Me.FirstTextScroll.Size = New System.Drawing.Size(13, 20)
        Me.FirstTextScroll.TabIndex = 5
        Me.FirstTextScroll.TabStop = True
        Me.FirstTextScroll.Value = 2
        '
        'FirstTextBox
        '
        Me.FirstTextBox.AcceptsReturn = True
        Me.FirstTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.FirstTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FirstTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FirstTextBox.Location = New System.Drawing.Point(22, 14)
        Me.FirstTextBox.Margin = New System.Windows.Forms.Padding(2)
        Me.FirstTextBox.MaxLength = 0
        Me.FirstTextBox.Name = CStr(GetResourceString(52332))
        Me.FirstTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstTextBox.Size = New System.Drawing.Size(47, 21)
        Me.FirstTextBox.TabIndex = 4
        Me.FirstTextBox.Text = ResourceLoader.StringResources.GetString(11056)
        Me.FirstTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(76, 17)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = CStr(GetResourceString(2496))
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = CStr(GetResourceString(52282))
        '
        'Check1
        '
        Me.Check1.AutoSize = True
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(11, 145)
        Me.Check1.Margin = New System.Windows.Forms.Padding(2)
        Me.Check1.Name = ResourceLoader.StringResources.GetString(52340)
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check1.Size = New System.Drawing.Size(204, 16)
        Me.Check1.TabIndex = 29
        Me.Check1.Text = ResourceLoader.StringResources.GetString(415070)
        Me.Check1.UseVisualStyleBackColor = False
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(209, 135)
        Me.Command3.Margin = New System.Windows.Forms.Padding(2)
        Me.Command3.Name = ResourceLoader.StringResources.GetString(20000)
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.Size = New System.Drawing.Size(102, 29)
        Me.Command3.TabIndex = 28
        Me.Command3.Text = ResourceLoader.StringResources.GetString(52394)
        Me.Command3.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.FirstInputBox)
        Me.Frame2.Controls.Add(Me.FirstInputScrollBar)
        Me.Frame2.Controls.Add(Me.EndValueBox)
        Me.Frame2.Controls.Add(Me.EndValueScroll)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(180, 11)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame2.Name = CStr(GetResourceString(17896))
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(317, 39)
        Me.Frame2.TabIndex = 24
        Me.Frame2.TabStop = False
        Me.Frame2.Text = ResourceLoader.StringResources.GetString(52424)
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.SecondTextScroll)
        Me.Frame1.Controls.Add(Me.SecondTextBox)
        Me.Frame1.Controls.Add(Me.FirstTextScroll)
        Me.Frame1.Controls.Add(Me.FirstTextBox)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(11, 11)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame1.Name = ResourceLoader.StringResources.GetString(44254)
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(164, 39)
        Me.Frame1.TabIndex = 23
        Me.Frame1.TabStop = False
        Me.Frame1.Text = ResourceLoader.StringResources.GetString(52440)
        '
        'SecondTextScroll
        '
        Me.SecondTextScroll.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondTextScroll.LargeChange = 1
        Me.SecondTextScroll.Location = New System.Drawing.Point(143, 12)
        Me.SecondTextScroll.Maximum = 32767
        Me.SecondTextScroll.Minimum = 1
        Me.SecondTextScroll.Name = CStr(GetResourceString(52456))
        Me.SecondTextScroll.Size = New System.Drawing.Size(13, 20)
        Me.SecondTextScroll.TabIndex = 7
        Me.SecondTextScroll.TabStop = True
        Me.SecondTextScroll.Value = 1
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(202, 286)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = ResourceLoader.StringResources.GetString(2752)
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(84, 31)
        Me.Button1.TabIndex = 30
        Me.Button1.Text = ResourceLoader.StringResources.GetString(2804)
        Me.ToolTip1.SetToolTip(Me.Button1, CStr(GetResourceString(52472)))
        Me.Button1.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBox2)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.HzCheckBox)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 55)
        Me.GroupBox1.Name = CStr(GetResourceString(2296))
        Me.GroupBox1.Size = New System.Drawing.Size(486, 77)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ResourceLoader.StringResources.GetString(415104)
        '
        'ComboBox2
        '
        Me.ComboBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {GetResourceString(361074), ResourceLoader.StringResources.GetString(10616), ResourceLoader.StringResources.GetString(9198)})
        Me.ComboBox2.Location = New System.Drawing.Point(27, 20)
        Me.ComboBox2.MaxDropDownItems = 12
        Me.ComboBox2.Name = ResourceLoader.StringResources.GetString(2340)
        Me.ComboBox2.Size = New System.Drawing.Size(92, 20)
        Me.ComboBox2.TabIndex = 34
        Me.ComboBox2.Text = CStr(GetResourceString(361074))
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(125, 23)
        Me.Label5.Name = CStr(GetResourceString(3026))
        Me.Label5.Size = New System.Drawing.Size(77, 12)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = CStr(GetResourceString(415138))
        '
        'ComboBox1
        '
        Me.ComboBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(208, 17)
        Me.ComboBox1.MaxDropDownItems = 12
        Me.ComboBox1.Name = ResourceLoader.StringResources.GetString(2318)
        Me.ComboBox1.Size = New System.Drawing.Size(46, 20)
        Me.ComboBox1.TabIndex = 32
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(198, 42)
        Me.Button3.Name = CStr(GetResourceString(2820))
        Me.Button3.Size = New System.Drawing.Size(102, 28)
        Me.Button3.TabIndex = 31
        Me.Button3.Text = ResourceLoader.StringResources.GetString(35560)
        Me.Button3.UseVisualStyleBackColor = True
        '
        'HzCheckBox
        '
        Me.HzCheckBox.AutoSize = True
        Me.HzCheckBox.Location = New System.Drawing.Point(8, 50)
        Me.HzCheckBox.Name = CStr(GetResourceString(415154))
        Me.HzCheckBox.Size = New System.Drawing.Size(180, 16)
        Me.HzCheckBox.TabIndex = 1
        Me.HzCheckBox.Text = ResourceLoader.StringResources.GetString(415164)
        Me.HzCheckBox.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 23)
        Me.Label7.Name = ResourceLoader.StringResources.GetString(7160)
        Me.Label7.Size = New System.Drawing.Size(17, 12)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = CStr(GetResourceString(415194))
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(1, 193)
        Me.ProgressBar1.Name = ResourceLoader.StringResources.GetString(2662)
        Me.ProgressBar1.Size = New System.Drawing.Size(496, 12)
        Me.ProgressBar1.TabIndex = 32
        Me.ProgressBar1.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 216)
        Me.Label6.Name = ResourceLoader.StringResources.GetString(2570)
        Me.Label6.Size = New System.Drawing.Size(329, 12)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = ResourceLoader.StringResources.GetString(415200)
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(340, 216)
        Me.LinkLabel1.Name = ResourceLoader.StringResources.GetString(2990)
        Me.LinkLabel1.Size = New System.Drawing.Size(101, 12)
        Me.LinkLabel1.TabIndex = 34
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = CStr(GetResourceString(415258))
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.Label8.Location = New System.Drawing.Point(-1, 241)
        Me.Label8.Name = CStr(GetResourceString(6898))
        Me.Label8.Size = New System.Drawing.Size(431, 12)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = CStr(GetResourceString(415278))
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.Label9.Location = New System.Drawing.Point(9, 262)
        Me.Label9.Name = CStr(GetResourceString(6802))
        Me.Label9.Size = New System.Drawing.Size(341, 12)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = CStr(GetResourceString(415356))
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.Label10.Location = New System.Drawing.Point(335, 28)
        Me.Label10.Name = CStr(GetResourceString(30396))
        Me.Label10.Size = New System.Drawing.Size(101, 12)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = CStr(GetResourceString(415416))
        '
        '_cQCYY
        '
        Me._cQCYY.AutoSize = True
        Me._cQCYY.BackColor = System.Drawing.SystemColors.Control
        Me._cQCYY.Checked = True
        Me._cQCYY.CheckState = System.Windows.Forms.CheckState.Checked
        Me._cQCYY.Cursor = System.Windows.Forms.Cursors.Default
        Me._cQCYY.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cQCYY.Location = New System.Drawing.Point(319, 145)
        Me._cQCYY.Margin = New System.Windows.Forms.Padding(2)
        Me._cQCYY.Name = CStr(GetResourceString(415438))
        Me._cQCYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cQCYY.Size = New System.Drawing.Size(180, 16)
        Me._cQCYY.TabIndex = 37
        Me._cQCYY.Text = CStr(GetResourceString(415452))
        Me._cQCYY.UseVisualStyleBackColor = False
        '
        '_chkKY
        '
        Me._chkKY.AutoSize = True
        Me._chkKY.Checked = True
        Me._chkKY.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkKY.Location = New System.Drawing.Point(11, 173)
        Me._chkKY.Name = ResourceLoader.StringResources.GetString(415482)
        Me._chkKY.Size = New System.Drawing.Size(264, 16)
        Me._chkKY.TabIndex = 38
        Me._chkKY.Text = ResourceLoader.StringResources.GetString(415496)
        Me._chkKY.UseVisualStyleBackColor = True
        '
        'ToolboxForm6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Command2
        Me.ClientSize = New System.Drawing.Size(503, 322)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me._chkKY)
        Me.Controls.Add(Me._cQCYY)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Check1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ResourceLoader.StringResources.GetString(415540)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceLoader.StringResources.GetString(52500)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
