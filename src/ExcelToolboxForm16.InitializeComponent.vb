Partial Public Class ExcelToolboxForm16
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TargetTextBox2 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SourceTextBox2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.OptionCheckBox = New System.Windows.Forms.CheckBox()
        Me.SourceTextBox1 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TargetTextBox1 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me._components)
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DescriptionTextBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.KeyTextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PathTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CountTextBox = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.TargetTextBox2)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.SourceTextBox2)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.OptionCheckBox)
        Me.GroupBox3.Controls.Add(Me.SourceTextBox1)
        Me.GroupBox3.Controls.Add(Me.Label40)
        Me.GroupBox3.Controls.Add(Me.TargetTextBox1)
        Me.GroupBox3.Controls.Add(Me.Label41)
        Me.GroupBox3.Location = New System.Drawing.Point(4, 209)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Name = CStr(GetIndexedItem(2854))
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Size = New System.Drawing.Size(579, 93)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = ResourceLoader.StringResources.GetString(314370)
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(327, 69)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = ResourceLoader.StringResources.GetString(30702)
        Me.Label15.Size = New System.Drawing.Size(17, 12)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = ResourceLoader.StringResources.GetString(11454)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(327, 42)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = ResourceLoader.StringResources.GetString(30744)
        Me.Label14.Size = New System.Drawing.Size(17, 12)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = ResourceLoader.StringResources.GetString(11454)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(551, 69)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = ResourceLoader.StringResources.GetString(6802)
        Me.Label9.Size = New System.Drawing.Size(17, 12)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = ResourceLoader.StringResources.GetString(11454)
        '
        'TargetTextBox2
        '
        Me.TargetTextBox2.Location = New System.Drawing.Point(438, 64)
        Me.TargetTextBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.TargetTextBox2.Name = ResourceLoader.StringResources.GetString(314380)
        Me.TargetTextBox2.ReadOnly = True
        Me.TargetTextBox2.Size = New System.Drawing.Size(109, 21)
        Me.TargetTextBox2.TabIndex = 16
        Me.TargetTextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(363, 69)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = CStr(GetIndexedItem(29812))
        Me.Label11.Size = New System.Drawing.Size(77, 12)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = CStr(GetIndexedItem(314390))
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(550, 42)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = CStr(GetIndexedItem(30396))
        Me.Label10.Size = New System.Drawing.Size(17, 12)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = CStr(GetIndexedItem(11454))
        '
        'SourceTextBox2
        '
        Me.SourceTextBox2.Location = New System.Drawing.Point(437, 37)
        Me.SourceTextBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.SourceTextBox2.Name = ResourceLoader.StringResources.GetString(314406)
        Me.SourceTextBox2.ReadOnly = True
        Me.SourceTextBox2.Size = New System.Drawing.Size(109, 21)
        Me.SourceTextBox2.TabIndex = 12
        Me.SourceTextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(362, 42)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = CStr(GetIndexedItem(7160))
        Me.Label7.Size = New System.Drawing.Size(77, 12)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = CStr(GetIndexedItem(314390))
        '
        'OptionCheckBox
        '
        Me.OptionCheckBox.AutoSize = True
        Me.OptionCheckBox.ForeColor = ColorSlots.Invoke(ColorSlots.Blue)
        Me.OptionCheckBox.Location = New System.Drawing.Point(9, 18)
        Me.OptionCheckBox.Margin = New System.Windows.Forms.Padding(2)
        Me.OptionCheckBox.Name = ResourceLoader.StringResources.GetString(314416)
        Me.OptionCheckBox.Size = New System.Drawing.Size(276, 16)
        Me.OptionCheckBox.TabIndex = 0
        Me.OptionCheckBox.Text = ResourceLoader.StringResources.GetString(314424)
        Me.OptionCheckBox.UseVisualStyleBackColor = True
        '
        'SourceTextBox1
        '
        Me.SourceTextBox1.Location = New System.Drawing.Point(214, 38)
        Me.SourceTextBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.SourceTextBox1.Name = ResourceLoader.StringResources.GetString(314470)
        Me.SourceTextBox1.ReadOnly = True
        Me.SourceTextBox1.Size = New System.Drawing.Size(109, 21)
        Me.SourceTextBox1.TabIndex = 10
        Me.SourceTextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(9, 42)
        Me.Label40.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label40.Name = ResourceLoader.StringResources.GetString(314478)
        Me.Label40.Size = New System.Drawing.Size(203, 12)
        Me.Label40.TabIndex = 9
        Me.Label40.Text = CStr(GetIndexedItem(314496))
        '
        'TargetTextBox1
        '
        Me.TargetTextBox1.Location = New System.Drawing.Point(214, 66)
        Me.TargetTextBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.TargetTextBox1.Name = CStr(GetIndexedItem(314534))
        Me.TargetTextBox1.ReadOnly = True
        Me.TargetTextBox1.Size = New System.Drawing.Size(109, 21)
        Me.TargetTextBox1.TabIndex = 8
        Me.TargetTextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(9, 69)
        Me.Label41.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label41.Name = CStr(GetIndexedItem(314542))
        Me.Label41.Size = New System.Drawing.Size(137, 12)
        Me.Label41.TabIndex = 7
        Me.Label41.Text = CStr(GetIndexedItem(314560))
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(39, 339)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = CStr(GetIndexedItem(2752))
        Me.Button1.Size = New System.Drawing.Size(104, 26)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = CStr(GetIndexedItem(314586))
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font(ResourceLoader.StringResources.GetString(2690), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button4.Location = New System.Drawing.Point(343, 18)
        Me.Button4.Margin = New System.Windows.Forms.Padding(2)
        Me.Button4.Name = ResourceLoader.StringResources.GetString(6742)
        Me.Button4.Size = New System.Drawing.Size(51, 24)
        Me.Button4.TabIndex = 13
        Me.Button4.Text = ResourceLoader.StringResources.GetString(314606)
        Me.ToolTip1.SetToolTip(Me.Button4, ResourceLoader.StringResources.GetString(314614))
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(169, 339)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.Button2.Name = ResourceLoader.StringResources.GetString(2786)
        Me.Button2.Size = New System.Drawing.Size(135, 26)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = CStr(GetIndexedItem(314638))
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font(CStr(GetIndexedItem(2690)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button5.Location = New System.Drawing.Point(343, 65)
        Me.Button5.Margin = New System.Windows.Forms.Padding(2)
        Me.Button5.Name = CStr(GetIndexedItem(7022))
        Me.Button5.Size = New System.Drawing.Size(51, 24)
        Me.Button5.TabIndex = 16
        Me.Button5.Text = ResourceLoader.StringResources.GetString(314606)
        Me.ToolTip1.SetToolTip(Me.Button5, ResourceLoader.StringResources.GetString(314614))
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font(ResourceLoader.StringResources.GetString(2690), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button3.Location = New System.Drawing.Point(296, 15)
        Me.Button3.Margin = New System.Windows.Forms.Padding(2)
        Me.Button3.Name = CStr(GetIndexedItem(2820))
        Me.Button3.Size = New System.Drawing.Size(51, 24)
        Me.Button3.TabIndex = 14
        Me.Button3.Text = ResourceLoader.StringResources.GetString(314606)
        Me.ToolTip1.SetToolTip(Me.Button3, CStr(GetIndexedItem(314614)))
        Me.Button3.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(13, 314)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel1.Name = ResourceLoader.StringResources.GetString(2990)
        Me.LinkLabel1.Size = New System.Drawing.Size(185, 12)
        Me.LinkLabel1.TabIndex = 15
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = ResourceLoader.StringResources.GetString(314662)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.DescriptionTextBox)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.KeyTextBox)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.PathTextBox)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 5)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = ResourceLoader.StringResources.GetString(2296)
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(579, 147)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ResourceLoader.StringResources.GetString(314696)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(305, 71)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = CStr(GetIndexedItem(30800))
        Me.Label13.Size = New System.Drawing.Size(17, 12)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = ResourceLoader.StringResources.GetString(11454)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(304, 24)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = CStr(GetIndexedItem(30844))
        Me.Label12.Size = New System.Drawing.Size(17, 12)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = CStr(GetIndexedItem(11454))
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(398, 72)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = ResourceLoader.StringResources.GetString(2570)
        Me.Label6.Size = New System.Drawing.Size(173, 12)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = CStr(GetIndexedItem(314714))
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.Location = New System.Drawing.Point(239, 118)
        Me.DescriptionTextBox.Margin = New System.Windows.Forms.Padding(2)
        Me.DescriptionTextBox.Name = ResourceLoader.StringResources.GetString(314762)
        Me.DescriptionTextBox.ReadOnly = True
        Me.DescriptionTextBox.Size = New System.Drawing.Size(156, 21)
        Me.DescriptionTextBox.TabIndex = 20
        Me.DescriptionTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 121)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = ResourceLoader.StringResources.GetString(3026)
        Me.Label5.Size = New System.Drawing.Size(221, 12)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = CStr(GetIndexedItem(314774))
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font(CStr(GetIndexedItem(2690)), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = ColorSlots.Invoke(ColorSlots.HotTrack)
        Me.Label4.Location = New System.Drawing.Point(33, 46)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = CStr(GetIndexedItem(2698))
        Me.Label4.Size = New System.Drawing.Size(252, 12)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = ResourceLoader.StringResources.GetString(314822)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font(CStr(GetIndexedItem(2690)), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(29, 93)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = CStr(GetIndexedItem(2462))
        Me.Label3.Size = New System.Drawing.Size(507, 12)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = CStr(GetIndexedItem(314864))
        '
        'KeyTextBox
        '
        Me.KeyTextBox.BackColor = WindowColorSlots.Invoke(WindowColorSlots.Window)
        Me.KeyTextBox.Location = New System.Drawing.Point(192, 65)
        Me.KeyTextBox.Margin = New System.Windows.Forms.Padding(2)
        Me.KeyTextBox.Name = CStr(GetIndexedItem(314948))
        Me.KeyTextBox.Size = New System.Drawing.Size(109, 21)
        Me.KeyTextBox.TabIndex = 15
        Me.KeyTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 68)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = ResourceLoader.StringResources.GetString(2496)
        Me.Label2.Size = New System.Drawing.Size(167, 12)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = ResourceLoader.StringResources.GetString(314960)
        '
        'PathTextBox
        '
        Me.PathTextBox.BackColor = WindowColorSlots.Invoke(WindowColorSlots.Window)
        Me.PathTextBox.Location = New System.Drawing.Point(191, 18)
        Me.PathTextBox.Margin = New System.Windows.Forms.Padding(2)
        Me.PathTextBox.Name = CStr(GetIndexedItem(314994))
        Me.PathTextBox.Size = New System.Drawing.Size(109, 21)
        Me.PathTextBox.TabIndex = 11
        Me.PathTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 21)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = ResourceLoader.StringResources.GetString(2524)
        Me.Label1.Size = New System.Drawing.Size(173, 12)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = CStr(GetIndexedItem(315008))
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Button3)
        Me.GroupBox5.Controls.Add(Me.CountTextBox)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Location = New System.Drawing.Point(4, 157)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox5.Name = CStr(GetIndexedItem(41074))
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox5.Size = New System.Drawing.Size(579, 48)
        Me.GroupBox5.TabIndex = 17
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = CStr(GetIndexedItem(315044))
        '
        'CountTextBox
        '
        Me.CountTextBox.BackColor = WindowColorSlots.Invoke(WindowColorSlots.Window)
        Me.CountTextBox.Location = New System.Drawing.Point(183, 18)
        Me.CountTextBox.Margin = New System.Windows.Forms.Padding(2)
        Me.CountTextBox.Name = ResourceLoader.StringResources.GetString(315062)
        Me.CountTextBox.Size = New System.Drawing.Size(109, 21)
        Me.CountTextBox.TabIndex = 11
        Me.CountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(14, 21)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = CStr(GetIndexedItem(6898))
        Me.Label8.Size = New System.Drawing.Size(125, 12)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = CStr(GetIndexedItem(315074))
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(334, 339)
        Me.Button6.Margin = New System.Windows.Forms.Padding(2)
        Me.Button6.Name = CStr(GetIndexedItem(48410))
        Me.Button6.Size = New System.Drawing.Size(92, 26)
        Me.Button6.TabIndex = 18
        Me.Button6.Text = CStr(GetIndexedItem(2804))
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button7.Location = New System.Drawing.Point(471, 339)
        Me.Button7.Margin = New System.Windows.Forms.Padding(2)
        Me.Button7.Name = CStr(GetIndexedItem(60178))
        Me.Button7.Size = New System.Drawing.Size(92, 26)
        Me.Button7.TabIndex = 19
        Me.Button7.Text = CStr(GetIndexedItem(2838))
        Me.Button7.UseVisualStyleBackColor = True
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(216, 314)
        Me.LinkLabel2.Name = ResourceLoader.StringResources.GetString(2954)
        Me.LinkLabel2.Size = New System.Drawing.Size(233, 12)
        Me.LinkLabel2.TabIndex = 20
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = ResourceLoader.StringResources.GetString(315102)
        '
        'ExcelToolboxForm16
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button7
        Me.ClientSize = New System.Drawing.Size(588, 376)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Button2)
        Me.Icon = My.Resources.AppIcon
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = CStr(GetIndexedItem(315144))
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = CStr(GetIndexedItem(315160))
        Me.TopMost = True
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
