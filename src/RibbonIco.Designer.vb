<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RibbonIco
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.导出所选图标ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.复制所选图标ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.导出所选图标ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.复制当前项ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IconImages = New System.Windows.Forms.ImageList(Me.components)
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.TAB = New System.Windows.Forms.TextBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.GroupComboBox = New System.Windows.Forms.ComboBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.WPStip = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SecondContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(857, 534)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 29)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "设置"
        Me.ToolTip1.SetToolTip(Me.Button1, "点开有惊喜哟~~")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListView1.Location = New System.Drawing.Point(5, 29)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.MultiSelect = False
        Me.ListView1.Size = New System.Drawing.Size(928, 226)
        Me.ListView1.TabIndex = 5
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.导出所选图标ToolStripMenuItem, Me.ToolStripSeparator2, Me.复制所选图标ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(149, 54)
        '
        '导出所选图标ToolStripMenuItem
        '
        Me.导出所选图标ToolStripMenuItem.Name = "导出所选图标ToolStripMenuItem"
        Me.导出所选图标ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.导出所选图标ToolStripMenuItem.Text = "导出所选图标"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(145, 6)
        '
        '复制所选图标ToolStripMenuItem
        '
        Me.复制所选图标ToolStripMenuItem.Name = "复制所选图标ToolStripMenuItem"
        Me.复制所选图标ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.复制所选图标ToolStripMenuItem.Text = "复制所选图标"
        '
        'SecondContextMenu
        '
        Me.SecondContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.导出所选图标ToolStripMenuItem1, Me.ToolStripMenuItem1, Me.ToolStripSeparator1, Me.ToolStripMenuItem2, Me.复制当前项ToolStripMenuItem})
        Me.SecondContextMenu.Name = "ContextMenuStrip1"
        Me.SecondContextMenu.Size = New System.Drawing.Size(149, 98)
        '
        '导出所选图标ToolStripMenuItem1
        '
        Me.导出所选图标ToolStripMenuItem1.Name = "导出所选图标ToolStripMenuItem1"
        Me.导出所选图标ToolStripMenuItem1.Size = New System.Drawing.Size(148, 22)
        Me.导出所选图标ToolStripMenuItem1.Text = "导出所选图标"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(148, 22)
        Me.ToolStripMenuItem1.Text = "导出所选图标"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(145, 6)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(148, 22)
        Me.ToolStripMenuItem2.Text = "导出全部图标"
        '
        '复制当前项ToolStripMenuItem
        '
        Me.复制当前项ToolStripMenuItem.Name = "复制当前项ToolStripMenuItem"
        Me.复制当前项ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.复制当前项ToolStripMenuItem.Text = "复制当前项"
        '
        'IconImages
        '
        Me.IconImages.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.IconImages.ImageSize = New System.Drawing.Size(16, 16)
        Me.IconImages.TransparentColor = System.Drawing.Color.Transparent
        '
        'ListView2
        '
        Me.ListView2.AllowDrop = True
        Me.ListView2.ContextMenuStrip = Me.SecondContextMenu
        Me.ListView2.Location = New System.Drawing.Point(5, 311)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.MultiSelect = False
        Me.ListView2.Size = New System.Drawing.Size(928, 218)
        Me.ListView2.TabIndex = 6
        Me.ListView2.UseCompatibleStateImageBehavior = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "提示"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(375, 278)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(110, 28)
        Me.Button5.TabIndex = 10
        Me.Button5.Text = "帮助"
        Me.ToolTip1.SetToolTip(Me.Button5, "打开帮助文件")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(226, 279)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(101, 28)
        Me.Button8.TabIndex = 13
        Me.Button8.Text = "导出所选按钮图标"
        Me.ToolTip1.SetToolTip(Me.Button8, "用5位数字序号命名图标文件")
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(-9, 531)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(62, 23)
        Me.Button11.TabIndex = 22
        Me.Button11.Text = "不说话按钮"
        Me.ToolTip1.SetToolTip(Me.Button11, "系统自带的图标(Office版本不同图标会有些不同)")
        Me.Button11.UseVisualStyleBackColor = True
        Me.Button11.Visible = False
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(-9, 542)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(62, 23)
        Me.Button12.TabIndex = 23
        Me.Button12.Text = "系统自带按钮"
        Me.ToolTip1.SetToolTip(Me.Button12, "系统已有的图标")
        Me.Button12.UseVisualStyleBackColor = True
        Me.Button12.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(642, 1)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(133, 26)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "全选所有按钮图标"
        Me.ToolTip1.SetToolTip(Me.Button2, "用5位数字序号命名图标文件")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(106, 278)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(114, 28)
        Me.Button3.TabIndex = 8
        Me.Button3.Text = "全部按钮图标"
        Me.ToolTip1.SetToolTip(Me.Button3, "显示全部的所有功能按钮")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(491, 279)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(110, 28)
        Me.Button4.TabIndex = 9
        Me.Button4.Text = "常用按钮图标"
        Me.ToolTip1.SetToolTip(Me.Button4, "显示最常用的按钮功能图标")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(754, 279)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(89, 28)
        Me.Button6.TabIndex = 11
        Me.Button6.Text = "图标粘帖"
        Me.ToolTip1.SetToolTip(Me.Button6, "每次粘贴不同的图标")
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(846, 279)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(87, 28)
        Me.Button7.TabIndex = 12
        Me.Button7.Text = "单图取色"
        Me.ToolTip1.SetToolTip(Me.Button7, "导出全部图标")
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button9.Location = New System.Drawing.Point(607, 278)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(118, 28)
        Me.Button9.TabIndex = 16
        Me.Button9.Text = "RibbonX图标粘帖"
        Me.ToolTip1.SetToolTip(Me.Button9, "每次粘贴不同的图标")
        Me.Button9.UseVisualStyleBackColor = True
        '
        'TAB
        '
        Me.TAB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TAB.Location = New System.Drawing.Point(127, 538)
        Me.TAB.Name = "TAB"
        Me.TAB.Size = New System.Drawing.Size(93, 21)
        Me.TAB.TabIndex = 18
        Me.TAB.Text = "表格设计"
        Me.TAB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TAB, "提示信息")
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Button10.Location = New System.Drawing.Point(435, 535)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(214, 30)
        Me.Button10.TabIndex = 19
        Me.Button10.Text = "读取"
        Me.ToolTip1.SetToolTip(Me.Button10, "手动输入TAB再读取")
        Me.Button10.UseVisualStyleBackColor = False
        '
        'GroupComboBox
        '
        Me.GroupComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GroupComboBox.FormattingEnabled = True
        Me.GroupComboBox.Items.AddRange(New Object() {"第一个", "第二个", "第三个", "第四个", "第五个", "第六个", "倒数第六个", "倒数第五个", "倒数第四个", "倒数第三个", ""})
        Me.GroupComboBox.Location = New System.Drawing.Point(271, 538)
        Me.GroupComboBox.Name = "WZ"
        Me.GroupComboBox.Size = New System.Drawing.Size(103, 20)
        Me.GroupComboBox.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.GroupComboBox, "下列按钮的位置")
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(665, 542)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(77, 12)
        Me.LinkLabel1.TabIndex = 25
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "◆按原起始颜色:"
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, "提示信息")
        '
        'Button13
        '
        Me.Button13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button13.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button13.Location = New System.Drawing.Point(775, 534)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(76, 29)
        Me.Button13.TabIndex = 27
        Me.Button13.Text = "关闭"
        Me.ToolTip1.SetToolTip(Me.Button13, "提示信息")
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(185, 12)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "◆所有按钮(24套)较高清(33x33)的图标："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 287)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "◆常用按钮每行16个："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 542)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 12)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "◆功能区Tab:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(234, 541)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "◆位置"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 258)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(341, 12)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "◆以下所有按钮图标在角标中将可能用到上面按钮中的图标："
        '
        'WPStip
        '
        Me.WPStip.AutoSize = True
        Me.WPStip.Location = New System.Drawing.Point(361, 260)
        Me.WPStip.Name = "WPStip"
        Me.WPStip.Size = New System.Drawing.Size(539, 12)
        Me.WPStip.TabIndex = 26
        Me.WPStip.Text = "注意 :由于收集到的不一定全用，所以上面按钮图标相互有少病复(众多群友收集图标)，" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "       格式小于33x33的其实已经不能用了。.(" & _
            "保持原样尽量显示原样)。"
        Me.WPStip.Visible = False
        '
        'RibbonIco
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(945, 572)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.WPStip)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.GroupComboBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.TAB)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.ListView2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Button1)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Name = "RibbonIco"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Excel图标拔萝卜！"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.SecondContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents IconImages As System.Windows.Forms.ImageList
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents SecondContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 导出所选图标ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 复制当前项ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 复制所选图标ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 导出所选图标ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TAB As System.Windows.Forms.TextBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents WPStip As System.Windows.Forms.Label
    Friend WithEvents Button13 As System.Windows.Forms.Button
End Class
