Partial Class OptionsForm3
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.PicListBox = New System.Windows.Forms.CheckedListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkHL = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupLB = New System.Windows.Forms.GroupBox()
        Me.MinOption = New System.Windows.Forms.CheckBox()
        Me.TrimOption = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox11 = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox12 = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox17 = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox10 = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox13 = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox9 = New System.Windows.Forms.CheckBox()
        Me.ApplyFormatCheck = New System.Windows.Forms.CheckBox()
        Me.ClearFormatCheck = New System.Windows.Forms.CheckBox()
        Me.SumOption = New System.Windows.Forms.CheckBox()
        Me.AverageOption = New System.Windows.Forms.CheckBox()
        Me.CountOption = New System.Windows.Forms.CheckBox()
        Me.MaxOption = New System.Windows.Forms.CheckBox()
        Me.ItemCheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.PrimaryTextBox = New System.Windows.Forms.TextBox()
        Me.PrimaryCheckBox = New System.Windows.Forms.CheckBox()
        Me.SecondaryTextBox = New System.Windows.Forms.TextBox()
        Me.SecondaryCheckBox = New System.Windows.Forms.CheckBox()
        Me.chkZHB = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me._components)
        Me.Button12 = New System.Windows.Forms.Button()
        Me.cOnlySelection = New System.Windows.Forms.CheckBox()
        Me.cOnlyVisible = New System.Windows.Forms.CheckBox()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.OptionXS2 = New System.Windows.Forms.RadioButton()
        Me.OptionXS1 = New System.Windows.Forms.RadioButton()
        Me.chkLockZHB = New System.Windows.Forms.CheckBox()
        Me.SkipHiddenCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CountUpDown = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupLB.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.CountUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'PicListBox
        Me.PicListBox.CheckOnClick = True
        Me.PicListBox.FormattingEnabled = True
        Me.PicListBox.Location = New System.Drawing.Point(5, 25)
        Me.PicListBox.Name = ResourceLoader.StringResources.GetString(127716)
        Me.PicListBox.Size = New System.Drawing.Size(304, 420)
        Me.PicListBox.TabIndex = 0
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 6)
        Me.Label1.Name = ResourceLoader.StringResources.GetString(2524)
        Me.Label1.Size = New System.Drawing.Size(137, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = ResourceLoader.StringResources.GetString(127740)
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.GroupLB)
        Me.GroupBox1.Location = New System.Drawing.Point(314, 30)
        Me.GroupBox1.Name = DirectCast(GetMessageText(2296), String)
        Me.GroupBox1.Size = New System.Drawing.Size(333, 224)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ResourceLoader.StringResources.GetString(127766)
        'Button3
        Me.Button3.Location = New System.Drawing.Point(214, 18)
        Me.Button3.Name = DirectCast(GetMessageText(2820), String)
        Me.Button3.Size = New System.Drawing.Size(96, 23)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = ResourceLoader.StringResources.GetString(127784)
        Me.ToolTip1.SetToolTip(Me.Button3, ResourceLoader.StringResources.GetString(127804))
        Me.Button3.UseVisualStyleBackColor = True
        'Button2
        Me.Button2.Location = New System.Drawing.Point(111, 18)
        Me.Button2.Name = ResourceLoader.StringResources.GetString(2786)
        Me.Button2.Size = New System.Drawing.Size(96, 23)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = ResourceLoader.StringResources.GetString(127914)
        Me.ToolTip1.SetToolTip(Me.Button2, ResourceLoader.StringResources.GetString(127934))
        Me.Button2.UseVisualStyleBackColor = True
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.chkHL)
        Me.GroupBox3.Controls.Add(Me.TextBox1)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 149)
        Me.GroupBox3.Name = ResourceLoader.StringResources.GetString(2854)
        Me.GroupBox3.Size = New System.Drawing.Size(321, 71)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = ResourceLoader.StringResources.GetString(128014)
        'chkHL
        Me.chkHL.AutoSize = True
        Me.chkHL.Checked = True
        Me.chkHL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHL.Location = New System.Drawing.Point(159, 19)
        Me.chkHL.Name = DirectCast(GetMessageText(128030), String)
        Me.chkHL.Size = New System.Drawing.Size(84, 16)
        Me.chkHL.TabIndex = 2
        Me.chkHL.Text = ResourceLoader.StringResources.GetString(66078)
        Me.chkHL.UseVisualStyleBackColor = True
        'TextBox1
        Me.TextBox1.BackColor = WindowColorSlots.GetValue(WindowColorSlots.Control)
        Me.TextBox1.Location = New System.Drawing.Point(13, 45)
        Me.TextBox1.Name = DirectCast(GetMessageText(17340), String)
        Me.TextBox1.Size = New System.Drawing.Size(297, 21)
        Me.TextBox1.TabIndex = 1
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 21)
        Me.Label2.Name = ResourceLoader.StringResources.GetString(2496)
        Me.Label2.Size = New System.Drawing.Size(113, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = ResourceLoader.StringResources.GetString(128044)
        'Button1
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(7, 18)
        Me.Button1.Name = ResourceLoader.StringResources.GetString(2752)
        Me.Button1.Size = New System.Drawing.Size(96, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = DirectCast(GetMessageText(128066), String)
        Me.ToolTip1.SetToolTip(Me.Button1, ResourceLoader.StringResources.GetString(128086))
        Me.Button1.UseVisualStyleBackColor = True
        'GroupLB
        Me.GroupLB.Controls.Add(Me.MinOption)
        Me.GroupLB.Controls.Add(Me.TrimOption)
        Me.GroupLB.Controls.Add(Me.ItemCheckBox11)
        Me.GroupLB.Controls.Add(Me.ItemCheckBox12)
        Me.GroupLB.Controls.Add(Me.ItemCheckBox17)
        Me.GroupLB.Controls.Add(Me.ItemCheckBox10)
        Me.GroupLB.Controls.Add(Me.ItemCheckBox13)
        Me.GroupLB.Controls.Add(Me.ItemCheckBox9)
        Me.GroupLB.Controls.Add(Me.ApplyFormatCheck)
        Me.GroupLB.Controls.Add(Me.ClearFormatCheck)
        Me.GroupLB.Controls.Add(Me.SumOption)
        Me.GroupLB.Controls.Add(Me.AverageOption)
        Me.GroupLB.Controls.Add(Me.CountOption)
        Me.GroupLB.Controls.Add(Me.MaxOption)
        Me.GroupLB.Controls.Add(Me.ItemCheckBox1)
        Me.GroupLB.Location = New System.Drawing.Point(7, 44)
        Me.GroupLB.Name = DirectCast(GetMessageText(128164), String)
        Me.GroupLB.Size = New System.Drawing.Size(321, 100)
        Me.GroupLB.TabIndex = 4
        Me.GroupLB.TabStop = False
        Me.GroupLB.Text = ResourceLoader.StringResources.GetString(128182)
        'MinOption
        Me.MinOption.AutoSize = True
        Me.MinOption.Location = New System.Drawing.Point(12, 39)
        Me.MinOption.Name = DirectCast(GetMessageText(116920), String)
        Me.MinOption.Size = New System.Drawing.Size(96, 16)
        Me.MinOption.TabIndex = 15
        Me.MinOption.Text = DirectCast(GetMessageText(128198), String)
        Me.MinOption.UseVisualStyleBackColor = True
        'TrimOption
        Me.TrimOption.AutoSize = True
        Me.TrimOption.Location = New System.Drawing.Point(11, 60)
        Me.TrimOption.Name = DirectCast(GetMessageText(33564), String)
        Me.TrimOption.Size = New System.Drawing.Size(102, 16)
        Me.TrimOption.TabIndex = 14
        Me.TrimOption.Text = ResourceLoader.StringResources.GetString(128222)
        Me.TrimOption.UseVisualStyleBackColor = True
        'ItemCheckBox11
        Me.ItemCheckBox11.AutoSize = True
        Me.ItemCheckBox11.Location = New System.Drawing.Point(244, 60)
        Me.ItemCheckBox11.Name = ResourceLoader.StringResources.GetString(111086)
        Me.ItemCheckBox11.Size = New System.Drawing.Size(72, 16)
        Me.ItemCheckBox11.TabIndex = 10
        Me.ItemCheckBox11.Text = DirectCast(GetMessageText(128248), String)
        Me.ItemCheckBox11.UseVisualStyleBackColor = True
        'ItemCheckBox12
        Me.ItemCheckBox12.AutoSize = True
        Me.ItemCheckBox12.Location = New System.Drawing.Point(120, 80)
        Me.ItemCheckBox12.Name = ResourceLoader.StringResources.GetString(111186)
        Me.ItemCheckBox12.Size = New System.Drawing.Size(90, 16)
        Me.ItemCheckBox12.TabIndex = 11
        Me.ItemCheckBox12.Text = ResourceLoader.StringResources.GetString(128260)
        Me.ItemCheckBox12.UseVisualStyleBackColor = True
        'ItemCheckBox17
        Me.ItemCheckBox17.AutoSize = True
        Me.ItemCheckBox17.Location = New System.Drawing.Point(173, 19)
        Me.ItemCheckBox17.Name = DirectCast(GetMessageText(32678), String)
        Me.ItemCheckBox17.Size = New System.Drawing.Size(60, 16)
        Me.ItemCheckBox17.TabIndex = 13
        Me.ItemCheckBox17.Text = ResourceLoader.StringResources.GetString(128282)
        Me.ItemCheckBox17.UseVisualStyleBackColor = True
        'ItemCheckBox10
        Me.ItemCheckBox10.AutoSize = True
        Me.ItemCheckBox10.Location = New System.Drawing.Point(173, 60)
        Me.ItemCheckBox10.Name = DirectCast(GetMessageText(111008), String)
        Me.ItemCheckBox10.Size = New System.Drawing.Size(72, 16)
        Me.ItemCheckBox10.TabIndex = 9
        Me.ItemCheckBox10.Text = ResourceLoader.StringResources.GetString(128292)
        Me.ItemCheckBox10.UseVisualStyleBackColor = True
        'ItemCheckBox13
        Me.ItemCheckBox13.AutoSize = True
        Me.ItemCheckBox13.Location = New System.Drawing.Point(12, 19)
        Me.ItemCheckBox13.Name = ResourceLoader.StringResources.GetString(111234)
        Me.ItemCheckBox13.Size = New System.Drawing.Size(48, 16)
        Me.ItemCheckBox13.TabIndex = 12
        Me.ItemCheckBox13.Text = ResourceLoader.StringResources.GetString(128304)
        Me.ItemCheckBox13.UseVisualStyleBackColor = True
        'ItemCheckBox9
        Me.ItemCheckBox9.AutoSize = True
        Me.ItemCheckBox9.Location = New System.Drawing.Point(119, 19)
        Me.ItemCheckBox9.Name = DirectCast(GetMessageText(9240), String)
        Me.ItemCheckBox9.Size = New System.Drawing.Size(48, 16)
        Me.ItemCheckBox9.TabIndex = 8
        Me.ItemCheckBox9.Text = ResourceLoader.StringResources.GetString(128312)
        Me.ItemCheckBox9.UseVisualStyleBackColor = True
        'ApplyFormatCheck
        Me.ApplyFormatCheck.AutoSize = True
        Me.ApplyFormatCheck.Location = New System.Drawing.Point(12, 80)
        Me.ApplyFormatCheck.Name = DirectCast(GetMessageText(8988), String)
        Me.ApplyFormatCheck.Size = New System.Drawing.Size(72, 16)
        Me.ApplyFormatCheck.TabIndex = 7
        Me.ApplyFormatCheck.Text = ResourceLoader.StringResources.GetString(128320)
        Me.ApplyFormatCheck.UseVisualStyleBackColor = True
        'ClearFormatCheck
        Me.ClearFormatCheck.AutoSize = True
        Me.ClearFormatCheck.Location = New System.Drawing.Point(244, 39)
        Me.ClearFormatCheck.Name = DirectCast(GetMessageText(8762), String)
        Me.ClearFormatCheck.Size = New System.Drawing.Size(72, 16)
        Me.ClearFormatCheck.TabIndex = 6
        Me.ClearFormatCheck.Text = DirectCast(GetMessageText(128332), String)
        Me.ClearFormatCheck.UseVisualStyleBackColor = True
        'SumOption
        Me.SumOption.AutoSize = True
        Me.SumOption.Location = New System.Drawing.Point(119, 39)
        Me.SumOption.Name = DirectCast(GetMessageText(8536), String)
        Me.SumOption.Size = New System.Drawing.Size(48, 16)
        Me.SumOption.TabIndex = 5
        Me.SumOption.Text = DirectCast(GetMessageText(128344), String)
        Me.SumOption.UseVisualStyleBackColor = True
        'AverageOption
        Me.AverageOption.AutoSize = True
        Me.AverageOption.Location = New System.Drawing.Point(173, 39)
        Me.AverageOption.Name = DirectCast(GetMessageText(8310), String)
        Me.AverageOption.Size = New System.Drawing.Size(60, 16)
        Me.AverageOption.TabIndex = 4
        Me.AverageOption.Text = ResourceLoader.StringResources.GetString(128352)
        Me.AverageOption.UseVisualStyleBackColor = True
        'CountOption
        Me.CountOption.AutoSize = True
        Me.CountOption.Location = New System.Drawing.Point(244, 19)
        Me.CountOption.Name = DirectCast(GetMessageText(31906), String)
        Me.CountOption.Size = New System.Drawing.Size(48, 16)
        Me.CountOption.TabIndex = 2
        Me.CountOption.Text = ResourceLoader.StringResources.GetString(128362)
        Me.CountOption.UseVisualStyleBackColor = True
        'MaxOption
        Me.MaxOption.AutoSize = True
        Me.MaxOption.Location = New System.Drawing.Point(119, 60)
        Me.MaxOption.Name = ResourceLoader.StringResources.GetString(31820)
        Me.MaxOption.Size = New System.Drawing.Size(48, 16)
        Me.MaxOption.TabIndex = 1
        Me.MaxOption.Text = DirectCast(GetMessageText(128370), String)
        Me.MaxOption.UseVisualStyleBackColor = True
        'ItemCheckBox1
        Me.ItemCheckBox1.AutoSize = True
        Me.ItemCheckBox1.Location = New System.Drawing.Point(65, 19)
        Me.ItemCheckBox1.Name = DirectCast(GetMessageText(116102), String)
        Me.ItemCheckBox1.Size = New System.Drawing.Size(48, 16)
        Me.ItemCheckBox1.TabIndex = 0
        Me.ItemCheckBox1.Text = ResourceLoader.StringResources.GetString(128378)
        Me.ItemCheckBox1.UseVisualStyleBackColor = True
        'Button4
        Me.Button4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button4.Location = New System.Drawing.Point(537, 455)
        Me.Button4.Name = DirectCast(GetMessageText(6742), String)
        Me.Button4.Size = New System.Drawing.Size(76, 23)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = DirectCast(GetMessageText(2838), String)
        Me.ToolTip1.SetToolTip(Me.Button4, ResourceLoader.StringResources.GetString(65164))
        Me.Button4.UseVisualStyleBackColor = True
        'GroupBox4
        Me.GroupBox4.Controls.Add(Me.CheckBox2)
        Me.GroupBox4.Controls.Add(Me.Button11)
        Me.GroupBox4.Controls.Add(Me.Button7)
        Me.GroupBox4.Controls.Add(Me.Button6)
        Me.GroupBox4.Controls.Add(Me.Button9)
        Me.GroupBox4.Controls.Add(Me.Button8)
        Me.GroupBox4.Controls.Add(Me.Button5)
        Me.GroupBox4.Location = New System.Drawing.Point(314, 261)
        Me.GroupBox4.Name = ResourceLoader.StringResources.GetString(38772)
        Me.GroupBox4.Size = New System.Drawing.Size(333, 76)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = ResourceLoader.StringResources.GetString(128386)
        'CheckBox2
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(72, 54)
        Me.CheckBox2.Name = DirectCast(GetMessageText(52074), String)
        Me.CheckBox2.Size = New System.Drawing.Size(204, 16)
        Me.CheckBox2.TabIndex = 13
        Me.CheckBox2.Text = ResourceLoader.StringResources.GetString(128396)
        Me.CheckBox2.UseVisualStyleBackColor = True
        'Button11
        Me.Button11.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button11.Location = New System.Drawing.Point(8, 49)
        Me.Button11.Name = DirectCast(GetMessageText(109406), String)
        Me.Button11.Size = New System.Drawing.Size(58, 23)
        Me.Button11.TabIndex = 12
        Me.Button11.Text = DirectCast(GetMessageText(128430), String)
        Me.ToolTip1.SetToolTip(Me.Button11, ResourceLoader.StringResources.GetString(128446))
        Me.Button11.UseVisualStyleBackColor = True
        'Button7
        Me.Button7.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button7.Location = New System.Drawing.Point(263, 20)
        Me.Button7.Name = DirectCast(GetMessageText(60178), String)
        Me.Button7.Size = New System.Drawing.Size(60, 23)
        Me.Button7.TabIndex = 11
        Me.Button7.Text = ResourceLoader.StringResources.GetString(42748)
        Me.ToolTip1.SetToolTip(Me.Button7, DirectCast(GetMessageText(128498), String))
        Me.Button7.UseVisualStyleBackColor = True
        'Button6
        Me.Button6.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button6.Location = New System.Drawing.Point(199, 20)
        Me.Button6.Name = ResourceLoader.StringResources.GetString(48410)
        Me.Button6.Size = New System.Drawing.Size(58, 23)
        Me.Button6.TabIndex = 10
        Me.Button6.Text = ResourceLoader.StringResources.GetString(128536)
        Me.ToolTip1.SetToolTip(Me.Button6, DirectCast(GetMessageText(128552), String))
        Me.Button6.UseVisualStyleBackColor = True
        'Button9
        Me.Button9.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button9.Location = New System.Drawing.Point(133, 20)
        Me.Button9.Name = DirectCast(GetMessageText(60642), String)
        Me.Button9.Size = New System.Drawing.Size(62, 23)
        Me.Button9.TabIndex = 5
        Me.Button9.Text = ResourceLoader.StringResources.GetString(128602)
        Me.ToolTip1.SetToolTip(Me.Button9, ResourceLoader.StringResources.GetString(128618))
        Me.Button9.UseVisualStyleBackColor = True
        'Button8
        Me.Button8.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button8.Location = New System.Drawing.Point(72, 20)
        Me.Button8.Name = DirectCast(GetMessageText(109018), String)
        Me.Button8.Size = New System.Drawing.Size(55, 23)
        Me.Button8.TabIndex = 4
        Me.Button8.Text = DirectCast(GetMessageText(128660), String)
        Me.ToolTip1.SetToolTip(Me.Button8, ResourceLoader.StringResources.GetString(128676))
        Me.Button8.UseVisualStyleBackColor = True
        'Button5
        Me.Button5.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button5.Location = New System.Drawing.Point(10, 20)
        Me.Button5.Name = ResourceLoader.StringResources.GetString(7022)
        Me.Button5.Size = New System.Drawing.Size(58, 23)
        Me.Button5.TabIndex = 1
        Me.Button5.Text = DirectCast(GetMessageText(128714), String)
        Me.ToolTip1.SetToolTip(Me.Button5, DirectCast(GetMessageText(128730), String))
        Me.Button5.UseVisualStyleBackColor = True
        'Button10
        Me.Button10.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.Button10.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button10.Location = New System.Drawing.Point(447, 1)
        Me.Button10.Name = ResourceLoader.StringResources.GetString(60556)
        Me.Button10.Size = New System.Drawing.Size(97, 23)
        Me.Button10.TabIndex = 10
        Me.Button10.Text = ResourceLoader.StringResources.GetString(128842)
        Me.ToolTip1.SetToolTip(Me.Button10, ResourceLoader.StringResources.GetString(128858))
        Me.Button10.UseVisualStyleBackColor = False
        'CheckBox1
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(614, 8)
        Me.CheckBox1.Name = ResourceLoader.StringResources.GetString(12528)
        Me.CheckBox1.Size = New System.Drawing.Size(168, 16)
        Me.CheckBox1.TabIndex = 7
        Me.CheckBox1.Text = ResourceLoader.StringResources.GetString(128944)
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(26, 458)
        Me.Label3.Name = DirectCast(GetMessageText(2462), String)
        Me.Label3.Size = New System.Drawing.Size(113, 12)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = ResourceLoader.StringResources.GetString(128972)
        'StatusLabel
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Location = New System.Drawing.Point(145, 458)
        Me.StatusLabel.Name = DirectCast(GetMessageText(128994), String)
        Me.StatusLabel.Size = New System.Drawing.Size(23, 12)
        Me.StatusLabel.TabIndex = 9
        Me.StatusLabel.Text = ResourceLoader.StringResources.GetString(129006)
        'Button13
        Me.Button13.Location = New System.Drawing.Point(252, 14)
        Me.Button13.Name = DirectCast(GetMessageText(129014), String)
        Me.Button13.Size = New System.Drawing.Size(64, 29)
        Me.Button13.TabIndex = 23
        Me.Button13.Text = DirectCast(GetMessageText(129034), String)
        Me.ToolTip1.SetToolTip(Me.Button13, DirectCast(GetMessageText(129050), String))
        Me.Button13.UseVisualStyleBackColor = True
        'CheckBox5
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(126, 54)
        Me.CheckBox5.Name = ResourceLoader.StringResources.GetString(129066)
        Me.CheckBox5.Size = New System.Drawing.Size(156, 16)
        Me.CheckBox5.TabIndex = 22
        Me.CheckBox5.Text = DirectCast(GetMessageText(129088), String)
        Me.ToolTip1.SetToolTip(Me.CheckBox5, DirectCast(GetMessageText(129114), String))
        Me.CheckBox5.UseVisualStyleBackColor = True
        'PrimaryTextBox
        Me.PrimaryTextBox.Location = New System.Drawing.Point(204, 27)
        Me.PrimaryTextBox.Name = ResourceLoader.StringResources.GetString(129204)
        Me.PrimaryTextBox.Size = New System.Drawing.Size(42, 21)
        Me.PrimaryTextBox.TabIndex = 21
        Me.PrimaryTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'PrimaryCheckBox
        Me.PrimaryCheckBox.AutoSize = True
        Me.PrimaryCheckBox.Location = New System.Drawing.Point(6, 32)
        Me.PrimaryCheckBox.Name = ResourceLoader.StringResources.GetString(47894)
        Me.PrimaryCheckBox.Size = New System.Drawing.Size(198, 16)
        Me.PrimaryCheckBox.TabIndex = 20
        Me.PrimaryCheckBox.Text = ResourceLoader.StringResources.GetString(129214)
        Me.PrimaryCheckBox.UseVisualStyleBackColor = True
        'SecondaryTextBox
        Me.SecondaryTextBox.Location = New System.Drawing.Point(204, 4)
        Me.SecondaryTextBox.Name = DirectCast(GetMessageText(129250), String)
        Me.SecondaryTextBox.Size = New System.Drawing.Size(42, 21)
        Me.SecondaryTextBox.TabIndex = 19
        Me.SecondaryTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'SecondaryCheckBox
        Me.SecondaryCheckBox.AutoSize = True
        Me.SecondaryCheckBox.Location = New System.Drawing.Point(6, 9)
        Me.SecondaryCheckBox.Name = DirectCast(GetMessageText(47942), String)
        Me.SecondaryCheckBox.Size = New System.Drawing.Size(198, 16)
        Me.SecondaryCheckBox.TabIndex = 18
        Me.SecondaryCheckBox.Text = ResourceLoader.StringResources.GetString(129260)
        Me.SecondaryCheckBox.UseVisualStyleBackColor = True
        'chkZHB
        Me.chkZHB.AutoSize = True
        Me.chkZHB.Checked = True
        Me.chkZHB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkZHB.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.chkZHB.Location = New System.Drawing.Point(28, 54)
        Me.chkZHB.Name = DirectCast(GetMessageText(129296), String)
        Me.chkZHB.Size = New System.Drawing.Size(84, 16)
        Me.chkZHB.TabIndex = 17
        Me.chkZHB.Text = DirectCast(GetMessageText(129312), String)
        Me.ToolTip1.SetToolTip(Me.chkZHB, ResourceLoader.StringResources.GetString(129326))
        Me.chkZHB.UseVisualStyleBackColor = True
        'ToolTip1
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = ResourceLoader.StringResources.GetString(3290)
        'Button12
        Me.Button12.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button12.Location = New System.Drawing.Point(445, 455)
        Me.Button12.Name = DirectCast(GetMessageText(109122), String)
        Me.Button12.Size = New System.Drawing.Size(76, 23)
        Me.Button12.TabIndex = 11
        Me.Button12.Text = ResourceLoader.StringResources.GetString(2804)
        Me.ToolTip1.SetToolTip(Me.Button12, DirectCast(GetMessageText(52472), String))
        Me.Button12.UseVisualStyleBackColor = True
        'cOnlySelection
        Me.cOnlySelection.AutoSize = True
        Me.cOnlySelection.Location = New System.Drawing.Point(147, 5)
        Me.cOnlySelection.Name = ResourceLoader.StringResources.GetString(129438)
        Me.cOnlySelection.Size = New System.Drawing.Size(180, 16)
        Me.cOnlySelection.TabIndex = 12
        Me.cOnlySelection.Text = ResourceLoader.StringResources.GetString(129470)
        Me.ToolTip1.SetToolTip(Me.cOnlySelection, ResourceLoader.StringResources.GetString(129500))
        Me.cOnlySelection.UseVisualStyleBackColor = True
        'cOnlyVisible
        Me.cOnlyVisible.AutoSize = True
        Me.cOnlyVisible.Location = New System.Drawing.Point(335, 5)
        Me.cOnlyVisible.Name = DirectCast(GetMessageText(129590), String)
        Me.cOnlyVisible.Size = New System.Drawing.Size(108, 16)
        Me.cOnlyVisible.TabIndex = 13
        Me.cOnlyVisible.Text = ResourceLoader.StringResources.GetString(129618)
        Me.ToolTip1.SetToolTip(Me.cOnlyVisible, ResourceLoader.StringResources.GetString(129500))
        Me.cOnlyVisible.UseVisualStyleBackColor = True
        'Button14
        Me.Button14.Location = New System.Drawing.Point(246, 38)
        Me.Button14.Name = ResourceLoader.StringResources.GetString(129636)
        Me.Button14.Size = New System.Drawing.Size(74, 28)
        Me.Button14.TabIndex = 24
        Me.Button14.Text = DirectCast(GetMessageText(129656), String)
        Me.ToolTip1.SetToolTip(Me.Button14, ResourceLoader.StringResources.GetString(129672))
        Me.Button14.UseVisualStyleBackColor = True
        'TabControl1
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ItemSize = New System.Drawing.Size(60, 25)
        Me.TabControl1.Location = New System.Drawing.Point(315, 342)
        Me.TabControl1.Name = ResourceLoader.StringResources.GetString(7320)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(336, 107)
        Me.TabControl1.TabIndex = 14
        'TabPage1
        Me.TabPage1.BackColor = ColorSlots.GetValue(ColorSlots.Window)
        Me.TabPage1.Controls.Add(Me.SecondaryTextBox)
        Me.TabPage1.Controls.Add(Me.Button13)
        Me.TabPage1.Controls.Add(Me.chkZHB)
        Me.TabPage1.Controls.Add(Me.CheckBox5)
        Me.TabPage1.Controls.Add(Me.SecondaryCheckBox)
        Me.TabPage1.Controls.Add(Me.PrimaryTextBox)
        Me.TabPage1.Controls.Add(Me.PrimaryCheckBox)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = ResourceLoader.StringResources.GetString(7346)
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(328, 74)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = ResourceLoader.StringResources.GetString(129692)
        'TabPage2
        Me.TabPage2.BackColor = ColorSlots.GetValue(ColorSlots.Window)
        Me.TabPage2.Controls.Add(Me.CountUpDown)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.OptionXS2)
        Me.TabPage2.Controls.Add(Me.OptionXS1)
        Me.TabPage2.Controls.Add(Me.chkLockZHB)
        Me.TabPage2.Controls.Add(Me.SkipHiddenCheckBox)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Button14)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = ResourceLoader.StringResources.GetString(7446)
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(328, 74)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = DirectCast(GetMessageText(129704), String)
        'OptionXS2
        Me.OptionXS2.AutoSize = True
        Me.OptionXS2.Checked = True
        Me.OptionXS2.Location = New System.Drawing.Point(247, 7)
        Me.OptionXS2.Name = DirectCast(GetMessageText(129720), String)
        Me.OptionXS2.Size = New System.Drawing.Size(71, 16)
        Me.OptionXS2.TabIndex = 30
        Me.OptionXS2.TabStop = True
        Me.OptionXS2.Text = DirectCast(GetMessageText(129742), String)
        Me.OptionXS2.UseVisualStyleBackColor = True
        'OptionXS1
        Me.OptionXS1.AutoSize = True
        Me.OptionXS1.Location = New System.Drawing.Point(153, 7)
        Me.OptionXS1.Name = DirectCast(GetMessageText(129754), String)
        Me.OptionXS1.Size = New System.Drawing.Size(71, 16)
        Me.OptionXS1.TabIndex = 29
        Me.OptionXS1.Text = DirectCast(GetMessageText(129776), String)
        Me.OptionXS1.UseVisualStyleBackColor = True
        'chkLockZHB
        Me.chkLockZHB.AutoSize = True
        Me.chkLockZHB.Checked = True
        Me.chkLockZHB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLockZHB.Enabled = False
        Me.chkLockZHB.Location = New System.Drawing.Point(153, 28)
        Me.chkLockZHB.Name = DirectCast(GetMessageText(129788), String)
        Me.chkLockZHB.Size = New System.Drawing.Size(84, 16)
        Me.chkLockZHB.TabIndex = 28
        Me.chkLockZHB.Text = ResourceLoader.StringResources.GetString(129812)
        Me.chkLockZHB.UseVisualStyleBackColor = True
        'SkipHiddenCheckBox
        Me.SkipHiddenCheckBox.AutoSize = True
        Me.SkipHiddenCheckBox.Checked = True
        Me.SkipHiddenCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SkipHiddenCheckBox.Location = New System.Drawing.Point(7, 28)
        Me.SkipHiddenCheckBox.Name = ResourceLoader.StringResources.GetString(129826)
        Me.SkipHiddenCheckBox.Size = New System.Drawing.Size(144, 16)
        Me.SkipHiddenCheckBox.TabIndex = 27
        Me.SkipHiddenCheckBox.Text = ResourceLoader.StringResources.GetString(129840)
        Me.SkipHiddenCheckBox.UseVisualStyleBackColor = True
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 8)
        Me.Label5.Name = DirectCast(GetMessageText(3026), String)
        Me.Label5.Size = New System.Drawing.Size(149, 12)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = ResourceLoader.StringResources.GetString(129864)
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 53)
        Me.Label4.Name = ResourceLoader.StringResources.GetString(2698)
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = DirectCast(GetMessageText(129894), String)
        'CountUpDown
        Me.CountUpDown.Location = New System.Drawing.Point(75, 47)
        Me.CountUpDown.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.CountUpDown.Name = ResourceLoader.StringResources.GetString(129908)
        Me.CountUpDown.Size = New System.Drawing.Size(45, 21)
        Me.CountUpDown.TabIndex = 32
        Me.CountUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CountUpDown.Value = New Decimal(New Integer() {3, 0, 0, 0})
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(131, 51)
        Me.Label6.Name = ResourceLoader.StringResources.GetString(2570)
        Me.Label6.Size = New System.Drawing.Size(95, 12)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = ResourceLoader.StringResources.GetString(129918)
        'OptionsForm3
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button4
        Me.ClientSize = New System.Drawing.Size(653, 482)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cOnlyVisible)
        Me.Controls.Add(Me.cOnlySelection)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PicListBox)
        Me.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Font = New System.Drawing.Font(DirectCast(GetMessageText(2690), String), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ResourceLoader.StringResources.GetString(129940)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = DirectCast(GetMessageText(129952), String)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupLB.ResumeLayout(False)
        Me.GroupLB.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.CountUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
