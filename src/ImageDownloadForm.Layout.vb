Imports ExcelTools

Partial Public Class ImageDownloadForm
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    ''' <summary>
    ''' Starts disabled, like SkipOptionPanel, so code must enable it before it can be ticked.
    ''' </summary>
    Friend WithEvents ResumeOptionPanel As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Created disabled inside Grp1, so code must enable it; SetControlsEnabled(True) still locks
    ''' it by disabling Grp1 while work runs.
    ''' </summary>
    Friend WithEvents SkipOptionPanel As System.Windows.Forms.CheckBox

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponents()
        Me._components = New System.ComponentModel.Container()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.UrlTextBox = New System.Windows.Forms.TextBox()
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me.ActionButton = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me._components)
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.ResumeOptionPanel = New System.Windows.Forms.CheckBox()
        Me.SkipOptionPanel = New System.Windows.Forms.CheckBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Grp2 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ChkOnlyPic = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tCookie = New System.Windows.Forms.TextBox()
        Me.Grp3 = New System.Windows.Forms.GroupBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tReferer = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Grp1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.TSlable = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TCustomHeaderName = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TCustomHeaderText = New System.Windows.Forms.TextBox()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grp2.SuspendLayout()
        Me.Grp3.SuspendLayout()
        Me.Grp1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(440, 391)
        Me.Button1.Name = ResourceLoader.StringResources.GetString(2752)
        Me.Button1.Size = New System.Drawing.Size(75, 30)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = ResourceLoader.StringResources.GetString(2838)
        Me.ToolTip1.SetToolTip(Me.Button1, ResourceLoader.StringResources.GetString(65164))
        Me.Button1.UseVisualStyleBackColor = True
        '
        'UrlTextBox
        '
        Me.UrlTextBox.BackColor = ColorSlots.GetValue(ColorSlots.Eighth)
        Me.UrlTextBox.Font = New System.Drawing.Font(CStr(GetResourceString(2690)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.UrlTextBox.Location = New System.Drawing.Point(34, 44)
        Me.UrlTextBox.Name = CStr(GetResourceString(19076))
        Me.UrlTextBox.Size = New System.Drawing.Size(479, 21)
        Me.UrlTextBox.TabIndex = 29
        '
        'InfoLabel
        '
        Me.InfoLabel.AutoSize = True
        Me.InfoLabel.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.InfoLabel.Cursor = CursorSlots.GetValue(CursorSlots.Hand)
        Me.InfoLabel.Font = New System.Drawing.Font(ResourceLoader.StringResources.GetString(2690), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.InfoLabel.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.InfoLabel.Location = New System.Drawing.Point(109, 21)
        Me.InfoLabel.Name = CStr(GetResourceString(19086))
        Me.InfoLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InfoLabel.Size = New System.Drawing.Size(173, 12)
        Me.InfoLabel.TabIndex = 30
        Me.InfoLabel.Text = ResourceLoader.StringResources.GetString(124988)
        '
        'ActionButton
        '
        Me.ActionButton.Location = New System.Drawing.Point(288, 13)
        Me.ActionButton.Name = ResourceLoader.StringResources.GetString(19048)
        Me.ActionButton.Size = New System.Drawing.Size(81, 27)
        Me.ActionButton.TabIndex = 28
        Me.ActionButton.Text = CStr(GetResourceString(125020))
        Me.ToolTip1.SetToolTip(Me.ActionButton, ResourceLoader.StringResources.GetString(125036))
        Me.ActionButton.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = CStr(GetResourceString(3290))
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(359, 391)
        Me.Button2.Name = CStr(GetResourceString(2786))
        Me.Button2.Size = New System.Drawing.Size(75, 30)
        Me.Button2.TabIndex = 33
        Me.Button2.Text = CStr(GetResourceString(2804))
        Me.ToolTip1.SetToolTip(Me.Button2, CStr(GetResourceString(52472)))
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3.Location = New System.Drawing.Point(242, 391)
        Me.Button3.Name = CStr(GetResourceString(2820))
        Me.Button3.Size = New System.Drawing.Size(102, 30)
        Me.Button3.TabIndex = 34
        Me.Button3.Text = ResourceLoader.StringResources.GetString(125066)
        Me.ToolTip1.SetToolTip(Me.Button3, CStr(GetResourceString(125086)))
        Me.Button3.UseVisualStyleBackColor = True
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(269, 52)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown1.Name = CStr(GetResourceString(20466))
        Me.NumericUpDown1.Size = New System.Drawing.Size(52, 21)
        Me.NumericUpDown1.TabIndex = 32
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown1, ResourceLoader.StringResources.GetString(125120))
        Me.NumericUpDown1.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'ResumeOptionPanel
        '
        Me.ResumeOptionPanel.AutoSize = True
        Me.ResumeOptionPanel.Enabled = False
        Me.ResumeOptionPanel.ForeColor = ColorSlots.GetValue(ColorSlots.Eighteenth)
        Me.ResumeOptionPanel.Location = New System.Drawing.Point(385, 91)
        Me.ResumeOptionPanel.Margin = New System.Windows.Forms.Padding(2)
        Me.ResumeOptionPanel.Name = ResourceLoader.StringResources.GetString(125160)
        Me.ResumeOptionPanel.Size = New System.Drawing.Size(72, 16)
        Me.ResumeOptionPanel.TabIndex = 30
        Me.ResumeOptionPanel.Text = CStr(GetResourceString(125178))
        Me.ToolTip1.SetToolTip(Me.ResumeOptionPanel, ResourceLoader.StringResources.GetString(125190))
        Me.ResumeOptionPanel.UseVisualStyleBackColor = True
        '
        'SkipOptionPanel
        '
        Me.SkipOptionPanel.AutoSize = True
        Me.SkipOptionPanel.Enabled = False
        Me.SkipOptionPanel.Location = New System.Drawing.Point(278, 91)
        Me.SkipOptionPanel.Name = CStr(GetResourceString(125462))
        Me.SkipOptionPanel.Size = New System.Drawing.Size(96, 16)
        Me.SkipOptionPanel.TabIndex = 32
        Me.SkipOptionPanel.Text = ResourceLoader.StringResources.GetString(125484)
        Me.ToolTip1.SetToolTip(Me.SkipOptionPanel, CStr(GetResourceString(125500)))
        Me.SkipOptionPanel.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(10, 91)
        Me.RadioButton2.Name = ResourceLoader.StringResources.GetString(24246)
        Me.RadioButton2.Size = New System.Drawing.Size(251, 16)
        Me.RadioButton2.TabIndex = 31
        Me.RadioButton2.Text = ResourceLoader.StringResources.GetString(125530)
        Me.ToolTip1.SetToolTip(Me.RadioButton2, CStr(GetResourceString(125530)))
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 13)
        Me.Label2.Name = ResourceLoader.StringResources.GetString(2496)
        Me.Label2.Size = New System.Drawing.Size(257, 12)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = ResourceLoader.StringResources.GetString(125572)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 34)
        Me.Label3.Name = ResourceLoader.StringResources.GetString(2462)
        Me.Label3.Size = New System.Drawing.Size(173, 12)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = CStr(GetResourceString(125618))
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font(ResourceLoader.StringResources.GetString(2690), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = ColorSlots.GetValue(ColorSlots.Blue)
        Me.Label4.Location = New System.Drawing.Point(195, 34)
        Me.Label4.Name = ResourceLoader.StringResources.GetString(2698)
        Me.Label4.Size = New System.Drawing.Size(317, 12)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = CStr(GetResourceString(125656))
        '
        'Grp2
        '
        Me.Grp2.Controls.Add(Me.Label10)
        Me.Grp2.Controls.Add(Me.NumericUpDown1)
        Me.Grp2.Controls.Add(Me.Label5)
        Me.Grp2.Controls.Add(Me.Label1)
        Me.Grp2.Controls.Add(Me.Label2)
        Me.Grp2.Controls.Add(Me.Label4)
        Me.Grp2.Controls.Add(Me.Label3)
        Me.Grp2.Location = New System.Drawing.Point(4, 128)
        Me.Grp2.Name = ResourceLoader.StringResources.GetString(125708)
        Me.Grp2.Size = New System.Drawing.Size(519, 95)
        Me.Grp2.TabIndex = 38
        Me.Grp2.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font(ResourceLoader.StringResources.GetString(2690), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = ColorSlots.GetValue(ColorSlots.Blue)
        Me.Label10.Location = New System.Drawing.Point(11, 78)
        Me.Label10.Name = CStr(GetResourceString(30396))
        Me.Label10.Size = New System.Drawing.Size(473, 12)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = CStr(GetResourceString(125720))
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font(ResourceLoader.StringResources.GetString(2690), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(272, 13)
        Me.Label5.Name = CStr(GetResourceString(3026))
        Me.Label5.Size = New System.Drawing.Size(213, 12)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = CStr(GetResourceString(125796))
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Label1.Cursor = CursorSlots.GetValue(CursorSlots.Hand)
        Me.Label1.Font = New System.Drawing.Font(CStr(GetResourceString(2690)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Label1.Location = New System.Drawing.Point(130, 56)
        Me.Label1.Name = ResourceLoader.StringResources.GetString(2524)
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(131, 12)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = ResourceLoader.StringResources.GetString(125832)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = ColorSlots.GetValue(ColorSlots.HotTrack)
        Me.Label6.Location = New System.Drawing.Point(35, 72)
        Me.Label6.Name = CStr(GetResourceString(2570))
        Me.Label6.Size = New System.Drawing.Size(269, 12)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = CStr(GetResourceString(125858))
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(4, 374)
        Me.ProgressBar1.Maximum = 1070000
        Me.ProgressBar1.Name = ResourceLoader.StringResources.GetString(2662)
        Me.ProgressBar1.Size = New System.Drawing.Size(517, 14)
        Me.ProgressBar1.TabIndex = 39
        Me.ProgressBar1.Visible = False
        '
        'ChkOnlyPic
        '
        Me.ChkOnlyPic.AutoSize = True
        Me.ChkOnlyPic.Location = New System.Drawing.Point(385, 20)
        Me.ChkOnlyPic.Name = CStr(GetResourceString(125906))
        Me.ChkOnlyPic.Size = New System.Drawing.Size(108, 16)
        Me.ChkOnlyPic.TabIndex = 40
        Me.ChkOnlyPic.Text = CStr(GetResourceString(125930))
        Me.ChkOnlyPic.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 24)
        Me.Label7.Name = ResourceLoader.StringResources.GetString(7160)
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = CStr(GetResourceString(125948))
        '
        'tCookie
        '
        Me.tCookie.BackColor = ColorSlots.GetValue(ColorSlots.Eighth)
        Me.tCookie.Location = New System.Drawing.Point(63, 47)
        Me.tCookie.Multiline = True
        Me.tCookie.Name = ResourceLoader.StringResources.GetString(125968)
        Me.tCookie.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tCookie.Size = New System.Drawing.Size(450, 39)
        Me.tCookie.TabIndex = 42
        '
        'Grp3
        '
        Me.Grp3.Controls.Add(Me.LinkLabel3)
        Me.Grp3.Controls.Add(Me.TCustomHeaderText)
        Me.Grp3.Controls.Add(Me.Label13)
        Me.Grp3.Controls.Add(Me.Label12)
        Me.Grp3.Controls.Add(Me.TCustomHeaderName)
        Me.Grp3.Controls.Add(Me.Label11)
        Me.Grp3.Controls.Add(Me.LinkLabel2)
        Me.Grp3.Controls.Add(Me.LinkLabel1)
        Me.Grp3.Controls.Add(Me.Label8)
        Me.Grp3.Controls.Add(Me.tReferer)
        Me.Grp3.Controls.Add(Me.tCookie)
        Me.Grp3.Controls.Add(Me.Label7)
        Me.Grp3.Location = New System.Drawing.Point(4, 228)
        Me.Grp3.Name = ResourceLoader.StringResources.GetString(125986)
        Me.Grp3.Size = New System.Drawing.Size(519, 141)
        Me.Grp3.TabIndex = 43
        Me.Grp3.TabStop = False
        Me.Grp3.Text = ResourceLoader.StringResources.GetString(125998)
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(18, 74)
        Me.LinkLabel2.Name = ResourceLoader.StringResources.GetString(2954)
        Me.LinkLabel2.Size = New System.Drawing.Size(29, 12)
        Me.LinkLabel2.TabIndex = 45
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = ResourceLoader.StringResources.GetString(3080)
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(473, 24)
        Me.LinkLabel1.Name = CStr(GetResourceString(2990))
        Me.LinkLabel1.Size = New System.Drawing.Size(29, 12)
        Me.LinkLabel1.TabIndex = 44
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = ResourceLoader.StringResources.GetString(3080)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 54)
        Me.Label8.Name = CStr(GetResourceString(6898))
        Me.Label8.Size = New System.Drawing.Size(47, 12)
        Me.Label8.TabIndex = 43
        Me.Label8.Text = ResourceLoader.StringResources.GetString(126024)
        '
        'tReferer
        '
        Me.tReferer.BackColor = ColorSlots.GetValue(ColorSlots.Eighth)
        Me.tReferer.Location = New System.Drawing.Point(63, 19)
        Me.tReferer.Name = ResourceLoader.StringResources.GetString(126042)
        Me.tReferer.Size = New System.Drawing.Size(404, 21)
        Me.tReferer.TabIndex = 42
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = ColorSlots.GetValue(ColorSlots.HotTrack)
        Me.Label9.Location = New System.Drawing.Point(35, 112)
        Me.Label9.Name = CStr(GetResourceString(6802))
        Me.Label9.Size = New System.Drawing.Size(293, 12)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = ResourceLoader.StringResources.GetString(126062)
        '
        'Grp1
        '
        Me.Grp1.Controls.Add(Me.Label6)
        Me.Grp1.Controls.Add(Me.Label9)
        Me.Grp1.Controls.Add(Me.RadioButton2)
        Me.Grp1.Controls.Add(Me.SkipOptionPanel)
        Me.Grp1.Controls.Add(Me.ChkOnlyPic)
        Me.Grp1.Controls.Add(Me.ResumeOptionPanel)
        Me.Grp1.Controls.Add(Me.RadioButton1)
        Me.Grp1.Controls.Add(Me.InfoLabel)
        Me.Grp1.Controls.Add(Me.ActionButton)
        Me.Grp1.Controls.Add(Me.UrlTextBox)
        Me.Grp1.Location = New System.Drawing.Point(4, 3)
        Me.Grp1.Name = ResourceLoader.StringResources.GetString(126114)
        Me.Grp1.Size = New System.Drawing.Size(519, 131)
        Me.Grp1.TabIndex = 45
        Me.Grp1.TabStop = False
        Me.Grp1.Text = ResourceLoader.StringResources.GetString(126126)
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(10, 19)
        Me.RadioButton1.Name = CStr(GetResourceString(24294))
        Me.RadioButton1.Size = New System.Drawing.Size(83, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = ResourceLoader.StringResources.GetString(126150)
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'TSlable
        '
        Me.TSlable.AutoSize = True
        Me.TSlable.Font = New System.Drawing.Font(ResourceLoader.StringResources.GetString(2690), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TSlable.Location = New System.Drawing.Point(15, 400)
        Me.TSlable.Name = CStr(GetResourceString(126164))
        Me.TSlable.Size = New System.Drawing.Size(99, 12)
        Me.TSlable.TabIndex = 46
        Me.TSlable.Text = ResourceLoader.StringResources.GetString(126182)
        Me.TSlable.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(11, 104)
        Me.Label11.Name = ResourceLoader.StringResources.GetString(29812)
        Me.Label11.Size = New System.Drawing.Size(47, 24)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = ResourceLoader.StringResources.GetString(126206)
        '
        'TCustomHeaderName
        '
        Me.TCustomHeaderName.BackColor = ColorSlots.GetValue(ColorSlots.Eighth)
        Me.TCustomHeaderName.Location = New System.Drawing.Point(102, 91)
        Me.TCustomHeaderName.Name = ResourceLoader.StringResources.GetString(126234)
        Me.TCustomHeaderName.Size = New System.Drawing.Size(161, 21)
        Me.TCustomHeaderName.TabIndex = 47
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(61, 98)
        Me.Label12.Name = ResourceLoader.StringResources.GetString(30844)
        Me.Label12.Size = New System.Drawing.Size(35, 12)
        Me.Label12.TabIndex = 48
        Me.Label12.Text = CStr(GetResourceString(126272))
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(61, 118)
        Me.Label13.Name = CStr(GetResourceString(30800))
        Me.Label13.Size = New System.Drawing.Size(35, 12)
        Me.Label13.TabIndex = 49
        Me.Label13.Text = ResourceLoader.StringResources.GetString(126282)
        '
        'TCustomHeaderText
        '
        Me.TCustomHeaderText.BackColor = ColorSlots.GetValue(ColorSlots.Eighth)
        Me.TCustomHeaderText.Location = New System.Drawing.Point(102, 116)
        Me.TCustomHeaderText.Name = ResourceLoader.StringResources.GetString(126292)
        Me.TCustomHeaderText.Size = New System.Drawing.Size(411, 21)
        Me.TCustomHeaderText.TabIndex = 50
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(269, 94)
        Me.LinkLabel3.Name = CStr(GetResourceString(2918))
        Me.LinkLabel3.Size = New System.Drawing.Size(29, 12)
        Me.LinkLabel3.TabIndex = 51
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = CStr(GetResourceString(3080))
        '
        'ImageDownloadForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(527, 428)
        Me.Controls.Add(Me.TSlable)
        Me.Controls.Add(Me.Grp1)
        Me.Controls.Add(Me.Grp2)
        Me.Controls.Add(Me.Grp3)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Cursor = CursorSlots.GetValue(CursorSlots.Default)
        Me.Font = New System.Drawing.Font(ResourceLoader.StringResources.GetString(2690), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ResourceLoader.StringResources.GetString(126330)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceLoader.StringResources.GetString(126346)
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Grp2.ResumeLayout(False)
        Me.Grp2.PerformLayout()
        Me.Grp3.ResumeLayout(False)
        Me.Grp3.PerformLayout()
        Me.Grp1.ResumeLayout(False)
        Me.Grp1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
