<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PLTZTP
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PLTZTP))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SFBL = New System.Windows.Forms.ComboBox()
        Me.chkBL = New System.Windows.Forms.CheckBox()
        Me.txtHeight = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtWidth = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.R2 = New System.Windows.Forms.RadioButton()
        Me.R1 = New System.Windows.Forms.RadioButton()
        Me.cbFormat = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkChangeFormat = New System.Windows.Forms.CheckBox()
        Me.chkHLXT = New System.Windows.Forms.CheckBox()
        Me.chkHLFD = New System.Windows.Forms.CheckBox()
        Me.XQ1 = New System.Windows.Forms.RadioButton()
        Me.XQ2 = New System.Windows.Forms.RadioButton()
        Me.chkZML = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtHLdX = New System.Windows.Forms.TextBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.SFBL)
        Me.GroupBox1.Controls.Add(Me.chkBL)
        Me.GroupBox1.Controls.Add(Me.txtHeight)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtWidth)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.R2)
        Me.GroupBox1.Controls.Add(Me.R1)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(467, 76)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "方式选择"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(160, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 12)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "/"
        '
        'SFBL
        '
        Me.SFBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SFBL.FormattingEnabled = True
        Me.SFBL.Items.AddRange(New Object() {"0.1", "0.2", "0.3", "0.4", "0.5", "0.6", "0.7", "0.8", "0.9", "1"})
        Me.SFBL.Location = New System.Drawing.Point(115, 17)
        Me.SFBL.Name = "SFBL"
        Me.SFBL.Size = New System.Drawing.Size(42, 20)
        Me.SFBL.TabIndex = 11
        Me.SFBL.Text = "1"
        '
        'chkBL
        '
        Me.chkBL.AutoSize = True
        Me.chkBL.Checked = True
        Me.chkBL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkBL.Location = New System.Drawing.Point(329, 48)
        Me.chkBL.Name = "chkBL"
        Me.chkBL.Size = New System.Drawing.Size(120, 16)
        Me.chkBL.TabIndex = 10
        Me.chkBL.Text = "显示比例"
        Me.ToolTip1.SetToolTip(Me.chkBL, "")
        Me.chkBL.UseVisualStyleBackColor = True
        '
        'txtHeight
        '
        Me.txtHeight.BackColor = System.Drawing.SystemColors.Window
        Me.txtHeight.Location = New System.Drawing.Point(256, 46)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.ReadOnly = True
        Me.txtHeight.Size = New System.Drawing.Size(66, 21)
        Me.txtHeight.TabIndex = 9
        Me.txtHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(231, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "高度"
        '
        'txtWidth
        '
        Me.txtWidth.BackColor = System.Drawing.SystemColors.Window
        Me.txtWidth.Location = New System.Drawing.Point(155, 46)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(66, 21)
        Me.txtWidth.TabIndex = 7
        Me.txtWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(130, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "宽度"
        '
        'R2
        '
        Me.R2.AutoSize = True
        Me.R2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.R2.Location = New System.Drawing.Point(18, 47)
        Me.R2.Name = "R2"
        Me.R2.Size = New System.Drawing.Size(119, 16)
        Me.R2.TabIndex = 2
        Me.R2.Text = "等比例调整"
        Me.ToolTip1.SetToolTip(Me.R2, "")
        Me.R2.UseVisualStyleBackColor = True
        '
        'R1
        '
        Me.R1.AutoSize = True
        Me.R1.Checked = True
        Me.R1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.R1.Location = New System.Drawing.Point(18, 20)
        Me.R1.Name = "R1"
        Me.R1.Size = New System.Drawing.Size(95, 16)
        Me.R1.TabIndex = 0
        Me.R1.TabStop = True
        Me.R1.Text = "按指定尺寸"
        Me.ToolTip1.SetToolTip(Me.R1, "")
        Me.R1.UseVisualStyleBackColor = True
        '
        'cbFormat
        '
        Me.cbFormat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFormat.FormattingEnabled = True
        Me.cbFormat.Items.AddRange(New Object() {"尺寸5(5)", "尺寸6(6)", "尺寸8(8)", "尺寸10(10)", "尺寸12(12)"})
        Me.cbFormat.Location = New System.Drawing.Point(108, 22)
        Me.cbFormat.Name = "cbFormat"
        Me.cbFormat.Size = New System.Drawing.Size(81, 20)
        Me.cbFormat.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cbFormat, "")
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(160, 278)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 30)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "生相同分辩率"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button1, "自动在根目录生成与原工作簿相同分辨率副本")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(384, 279)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(77, 31)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "生成"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button2, "自动在根目录生成与原工作簿的37寸阅览器尺寸展览")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(307, 278)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(71, 31)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "返回"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button3, "点击返回")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = ""
        '
        'chkChangeFormat
        '
        Me.chkChangeFormat.AutoSize = True
        Me.chkChangeFormat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkChangeFormat.Location = New System.Drawing.Point(18, 26)
        Me.chkChangeFormat.Name = "chkChangeFormat"
        Me.chkChangeFormat.Size = New System.Drawing.Size(84, 16)
        Me.chkChangeFormat.TabIndex = 2
        Me.chkChangeFormat.Text = "改变分辩率"
        Me.ToolTip1.SetToolTip(Me.chkChangeFormat, "")
        Me.chkChangeFormat.UseVisualStyleBackColor = True
        '
        'chkHLXT
        '
        Me.chkHLXT.AutoSize = True
        Me.chkHLXT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkHLXT.Location = New System.Drawing.Point(18, 52)
        Me.chkHLXT.Name = "chkHLXT"
        Me.chkHLXT.Size = New System.Drawing.Size(120, 16)
        Me.chkHLXT.TabIndex = 6
        Me.chkHLXT.Text = "保持原图片梯度"
        Me.ToolTip1.SetToolTip(Me.chkHLXT, "")
        Me.chkHLXT.UseVisualStyleBackColor = True
        '
        'chkHLFD
        '
        Me.chkHLFD.AutoSize = True
        Me.chkHLFD.Checked = True
        Me.chkHLFD.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHLFD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkHLFD.Location = New System.Drawing.Point(328, 51)
        Me.chkHLFD.Name = "chkHLFD"
        Me.chkHLFD.Size = New System.Drawing.Size(132, 16)
        Me.chkHLFD.TabIndex = 14
        Me.chkHLFD.Text = "保持原图片分辩率"
        Me.ToolTip1.SetToolTip(Me.chkHLFD, "")
        Me.chkHLFD.UseVisualStyleBackColor = True
        '
        'XQ1
        '
        Me.XQ1.AutoSize = True
        Me.XQ1.Checked = True
        Me.XQ1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.XQ1.Location = New System.Drawing.Point(259, 18)
        Me.XQ1.Name = "XQ1"
        Me.XQ1.Size = New System.Drawing.Size(95, 16)
        Me.XQ1.TabIndex = 1
        Me.XQ1.TabStop = True
        Me.XQ1.Text = "阅览器-5寸"
        Me.ToolTip1.SetToolTip(Me.XQ1, "")
        Me.XQ1.UseVisualStyleBackColor = True
        '
        'XQ2
        '
        Me.XQ2.AutoSize = True
        Me.XQ2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.XQ2.Location = New System.Drawing.Point(108, 17)
        Me.XQ2.Name = "XQ2"
        Me.XQ2.Size = New System.Drawing.Size(131, 16)
        Me.XQ2.TabIndex = 2
        Me.XQ2.Text = "展览高清-尺寸13"
        Me.ToolTip1.SetToolTip(Me.XQ2, "")
        Me.XQ2.UseVisualStyleBackColor = True
        '
        'chkZML
        '
        Me.chkZML.AutoSize = True
        Me.chkZML.Checked = True
        Me.chkZML.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkZML.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkZML.Location = New System.Drawing.Point(360, 18)
        Me.chkZML.Name = "chkZML"
        Me.chkZML.Size = New System.Drawing.Size(96, 16)
        Me.chkZML.TabIndex = 15
        Me.chkZML.Text = "保持展略目录"
        Me.ToolTip1.SetToolTip(Me.chkZML, "")
        Me.chkZML.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkHLFD)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtHLdX)
        Me.GroupBox2.Controls.Add(Me.chkHLXT)
        Me.GroupBox2.Controls.Add(Me.chkChangeFormat)
        Me.GroupBox2.Controls.Add(Me.cbFormat)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 81)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(467, 82)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "高清处理"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(209, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "自定义"
        '
        'txtHLdX
        '
        Me.txtHLdX.BackColor = System.Drawing.SystemColors.Window
        Me.txtHLdX.Location = New System.Drawing.Point(139, 48)
        Me.txtHLdX.Name = "txtHLdX"
        Me.txtHLdX.Size = New System.Drawing.Size(66, 21)
        Me.txtHLdX.TabIndex = 8
        Me.txtHLdX.Text = "1860*1050"
        Me.txtHLdX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 216)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(467, 12)
        Me.ProgressBar1.TabIndex = 6
        Me.ProgressBar1.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 234)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(461, 12)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "注意:为了保证最终生成的高清图为同一尺寸，请使用[自定义]分辩率处理，适合批量制作最好保持数字相近!（*代表乘）"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 255)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(437, 12)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "按寸数生成"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkZML)
        Me.GroupBox3.Controls.Add(Me.XQ2)
        Me.GroupBox3.Controls.Add(Me.XQ1)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 162)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(467, 42)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(18, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 12)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "按寸数生成"
        '
        'PLTZTP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button3
        Me.ClientSize = New System.Drawing.Size(478, 316)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PLTZTP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "图片批量压缩与处理"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents R1 As System.Windows.Forms.RadioButton
    Friend WithEvents R2 As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cbFormat As System.Windows.Forms.ComboBox
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkBL As System.Windows.Forms.CheckBox
    Friend WithEvents SFBL As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkChangeFormat As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtHLdX As System.Windows.Forms.TextBox
    Friend WithEvents chkHLXT As System.Windows.Forms.CheckBox
    Friend WithEvents chkHLFD As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents XQ2 As System.Windows.Forms.RadioButton
    Friend WithEvents XQ1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkZML As System.Windows.Forms.CheckBox
End Class
