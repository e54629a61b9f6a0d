<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabSetup
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.MBQ_CanDrag = New System.Windows.Forms.CheckBox()
        Me.MBQ_AddStar = New System.Windows.Forms.CheckBox()
        Me.MBQ_Print = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MBQ_SJ = New System.Windows.Forms.CheckBox()
        Me.MBQ_SZQY = New System.Windows.Forms.CheckBox()
        Me.MBQ_OneExcel = New System.Windows.Forms.CheckBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.MBQ_TIP = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabBackColorMode2 = New System.Windows.Forms.RadioButton()
        Me.TabBackColor = New System.Windows.Forms.PictureBox()
        Me.TabBackColorMode1 = New System.Windows.Forms.RadioButton()
        Me.TabBackColorHove = New System.Windows.Forms.PictureBox()
        Me.TabBackColorHoveLink = New System.Windows.Forms.LinkLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabBackColorDeActive = New System.Windows.Forms.PictureBox()
        Me.TabBackColorDeActiveLink = New System.Windows.Forms.LinkLabel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabBackColorActive = New System.Windows.Forms.PictureBox()
        Me.TabBackColorActiveLink = New System.Windows.Forms.LinkLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabBackColorLink = New System.Windows.Forms.LinkLabel()
        Me.TabBackColorTip = New System.Windows.Forms.LinkLabel()
        Me.TabFontColor = New System.Windows.Forms.PictureBox()
        Me.TabBorderColorLink = New System.Windows.Forms.LinkLabel()
        Me.TabBorderColor = New System.Windows.Forms.PictureBox()
        Me.TabWinLineColorLink = New System.Windows.Forms.LinkLabel()
        Me.TabWinLineColor = New System.Windows.Forms.PictureBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.FontYSlink = New System.Windows.Forms.LinkLabel()
        Me.TabFontName = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TabBackColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabBackColorHove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabBackColorDeActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabBackColorActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabFontColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabBorderColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabWinLineColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(253, 236)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(82, 26)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "取消"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'MBQ_CanDrag
        '
        Me.MBQ_CanDrag.AutoSize = True
        Me.MBQ_CanDrag.Location = New System.Drawing.Point(18, 135)
        Me.MBQ_CanDrag.Name = "MBQ_CanDrag"
        Me.MBQ_CanDrag.Size = New System.Drawing.Size(168, 16)
        Me.MBQ_CanDrag.TabIndex = 6
        Me.MBQ_CanDrag.Text = ""
        Me.MBQ_CanDrag.UseVisualStyleBackColor = True
        '
        'MBQ_AddStar
        '
        Me.MBQ_AddStar.AutoSize = True
        Me.MBQ_AddStar.Location = New System.Drawing.Point(18, 113)
        Me.MBQ_AddStar.Name = "MBQ_AddStar"
        Me.MBQ_AddStar.Size = New System.Drawing.Size(294, 16)
        Me.MBQ_AddStar.TabIndex = 5
        Me.MBQ_AddStar.Text = ""
        Me.MBQ_AddStar.UseVisualStyleBackColor = True
        '
        'MBQ_Print
        '
        Me.MBQ_Print.AutoSize = True
        Me.MBQ_Print.Location = New System.Drawing.Point(18, 89)
        Me.MBQ_Print.Name = "MBQ_Print"
        Me.MBQ_Print.Size = New System.Drawing.Size(180, 16)
        Me.MBQ_Print.TabIndex = 4
        Me.MBQ_Print.Text = ""
        Me.MBQ_Print.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(16, 193)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(443, 24)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = ""
        '
        'MBQ_SJ
        '
        Me.MBQ_SJ.AutoSize = True
        Me.MBQ_SJ.Checked = True
        Me.MBQ_SJ.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MBQ_SJ.Location = New System.Drawing.Point(18, 66)
        Me.MBQ_SJ.Name = "MBQ_SJ"
        Me.MBQ_SJ.Size = New System.Drawing.Size(144, 16)
        Me.MBQ_SJ.TabIndex = 2
        Me.MBQ_SJ.Text = ""
        Me.MBQ_SJ.UseVisualStyleBackColor = True
        '
        'MBQ_SZQY
        '
        Me.MBQ_SZQY.AutoSize = True
        Me.MBQ_SZQY.Checked = True
        Me.MBQ_SZQY.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MBQ_SZQY.Location = New System.Drawing.Point(18, 44)
        Me.MBQ_SZQY.Name = "MBQ_SZQY"
        Me.MBQ_SZQY.Size = New System.Drawing.Size(198, 16)
        Me.MBQ_SZQY.TabIndex = 1
        Me.MBQ_SZQY.Text = ""
        Me.MBQ_SZQY.UseVisualStyleBackColor = True
        '
        'MBQ_OneExcel
        '
        Me.MBQ_OneExcel.AutoSize = True
        Me.MBQ_OneExcel.Location = New System.Drawing.Point(18, 167)
        Me.MBQ_OneExcel.Name = "MBQ_OneExcel"
        Me.MBQ_OneExcel.Size = New System.Drawing.Size(306, 16)
        Me.MBQ_OneExcel.TabIndex = 0
        Me.MBQ_OneExcel.Text = ""
        Me.MBQ_OneExcel.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3.Location = New System.Drawing.Point(86, 236)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(82, 26)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "还原默认"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(4, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(487, 300)
        Me.TabControl1.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.MBQ_TIP)
        Me.TabPage1.Controls.Add(Me.MBQ_CanDrag)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.MBQ_SZQY)
        Me.TabPage1.Controls.Add(Me.MBQ_AddStar)
        Me.TabPage1.Controls.Add(Me.MBQ_OneExcel)
        Me.TabPage1.Controls.Add(Me.MBQ_Print)
        Me.TabPage1.Controls.Add(Me.MBQ_SJ)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(479, 274)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = ""
        '
        'MBQ_TIP
        '
        Me.MBQ_TIP.AutoSize = True
        Me.MBQ_TIP.Checked = True
        Me.MBQ_TIP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MBQ_TIP.Location = New System.Drawing.Point(18, 22)
        Me.MBQ_TIP.Name = "MBQ_TIP"
        Me.MBQ_TIP.Size = New System.Drawing.Size(360, 16)
        Me.MBQ_TIP.TabIndex = 7
        Me.MBQ_TIP.Text = ""
        Me.MBQ_TIP.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.TabFontColor)
        Me.TabPage2.Controls.Add(Me.TabBorderColorLink)
        Me.TabPage2.Controls.Add(Me.TabBorderColor)
        Me.TabPage2.Controls.Add(Me.TabWinLineColorLink)
        Me.TabPage2.Controls.Add(Me.TabWinLineColor)
        Me.TabPage2.Controls.Add(Me.Button5)
        Me.TabPage2.Controls.Add(Me.FontYSlink)
        Me.TabPage2.Controls.Add(Me.TabFontName)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(479, 274)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TabBackColorMode2)
        Me.GroupBox1.Controls.Add(Me.TabBackColor)
        Me.GroupBox1.Controls.Add(Me.TabBackColorMode1)
        Me.GroupBox1.Controls.Add(Me.TabBackColorHove)
        Me.GroupBox1.Controls.Add(Me.TabBackColorHoveLink)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.TabBackColorDeActive)
        Me.GroupBox1.Controls.Add(Me.TabBackColorDeActiveLink)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.TabBackColorActive)
        Me.GroupBox1.Controls.Add(Me.TabBackColorActiveLink)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.TabBackColorLink)
        Me.GroupBox1.Controls.Add(Me.TabBackColorTip)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 103)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(470, 124)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "区域标签"
        '
        'TabBackColorMode2
        '
        Me.TabBackColorMode2.AutoSize = True
        Me.TabBackColorMode2.Location = New System.Drawing.Point(19, 54)
        Me.TabBackColorMode2.Name = "TabBackColorMode2"
        Me.TabBackColorMode2.Size = New System.Drawing.Size(107, 16)
        Me.TabBackColorMode2.TabIndex = 35
        Me.TabBackColorMode2.TabStop = True
        Me.TabBackColorMode2.Text = "颜色模式二"
        Me.TabBackColorMode2.UseVisualStyleBackColor = True
        '
        'TabBackColor
        '
        Me.TabBackColor.BackColor = System.Drawing.Color.FromArgb(0, 217, 217, 217)
        Me.TabBackColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabBackColor.Location = New System.Drawing.Point(96, 21)
        Me.TabBackColor.Name = "TabBackColor"
        Me.TabBackColor.Size = New System.Drawing.Size(131, 24)
        Me.TabBackColor.TabIndex = 20
        Me.TabBackColor.TabStop = False
        '
        'TabBackColorMode1
        '
        Me.TabBackColorMode1.AutoSize = True
        Me.TabBackColorMode1.Checked = True
        Me.TabBackColorMode1.Location = New System.Drawing.Point(19, 24)
        Me.TabBackColorMode1.Name = "TabBackColorMode1"
        Me.TabBackColorMode1.Size = New System.Drawing.Size(83, 16)
        Me.TabBackColorMode1.TabIndex = 34
        Me.TabBackColorMode1.TabStop = True
        Me.TabBackColorMode1.Text = "颜色模式一"
        Me.TabBackColorMode1.UseVisualStyleBackColor = True
        '
        'TabBackColorHove
        '
        Me.TabBackColorHove.BackColor = System.Drawing.Color.FromArgb(0, 217, 217, 217)
        Me.TabBackColorHove.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabBackColorHove.Location = New System.Drawing.Point(387, 83)
        Me.TabBackColorHove.Name = "TabBackColorHove"
        Me.TabBackColorHove.Size = New System.Drawing.Size(39, 24)
        Me.TabBackColorHove.TabIndex = 33
        Me.TabBackColorHove.TabStop = False
        '
        'TabBackColorHoveLink
        '
        Me.TabBackColorHoveLink.AutoSize = True
        Me.TabBackColorHoveLink.Location = New System.Drawing.Point(430, 88)
        Me.TabBackColorHoveLink.Name = "TabBackColorHoveLink"
        Me.TabBackColorHoveLink.Size = New System.Drawing.Size(29, 12)
        Me.TabBackColorHoveLink.TabIndex = 32
        Me.TabBackColorHoveLink.TabStop = True
        Me.TabBackColorHoveLink.Text = "默认"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(315, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 12)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "鼠标指向颜色"
        '
        'TabBackColorDeActive
        '
        Me.TabBackColorDeActive.BackColor = System.Drawing.Color.FromArgb(0, 217, 217, 217)
        Me.TabBackColorDeActive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabBackColorDeActive.Location = New System.Drawing.Point(235, 83)
        Me.TabBackColorDeActive.Name = "TabBackColorDeActive"
        Me.TabBackColorDeActive.Size = New System.Drawing.Size(39, 24)
        Me.TabBackColorDeActive.TabIndex = 30
        Me.TabBackColorDeActive.TabStop = False
        '
        'TabBackColorDeActiveLink
        '
        Me.TabBackColorDeActiveLink.AutoSize = True
        Me.TabBackColorDeActiveLink.Location = New System.Drawing.Point(278, 88)
        Me.TabBackColorDeActiveLink.Name = "TabBackColorDeActiveLink"
        Me.TabBackColorDeActiveLink.Size = New System.Drawing.Size(29, 12)
        Me.TabBackColorDeActiveLink.TabIndex = 29
        Me.TabBackColorDeActiveLink.TabStop = True
        Me.TabBackColorDeActiveLink.Text = "默认"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(155, 88)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 12)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "非激活色"
        '
        'TabBackColorActive
        '
        Me.TabBackColorActive.BackColor = System.Drawing.Color.FromArgb(0, 217, 217, 217)
        Me.TabBackColorActive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabBackColorActive.Location = New System.Drawing.Point(80, 83)
        Me.TabBackColorActive.Name = "TabBackColorActive"
        Me.TabBackColorActive.Size = New System.Drawing.Size(39, 24)
        Me.TabBackColorActive.TabIndex = 25
        Me.TabBackColorActive.TabStop = False
        '
        'TabBackColorActiveLink
        '
        Me.TabBackColorActiveLink.AutoSize = True
        Me.TabBackColorActiveLink.Location = New System.Drawing.Point(121, 88)
        Me.TabBackColorActiveLink.Name = "TabBackColorActiveLink"
        Me.TabBackColorActiveLink.Size = New System.Drawing.Size(29, 12)
        Me.TabBackColorActiveLink.TabIndex = 26
        Me.TabBackColorActiveLink.TabStop = True
        Me.TabBackColorActiveLink.Text = "默认"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 12)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "激活颜色"
        '
        'TabBackColorLink
        '
        Me.TabBackColorLink.AutoSize = True
        Me.TabBackColorLink.Location = New System.Drawing.Point(230, 26)
        Me.TabBackColorLink.Name = "TabBackColorLink"
        Me.TabBackColorLink.Size = New System.Drawing.Size(29, 12)
        Me.TabBackColorLink.TabIndex = 21
        Me.TabBackColorLink.TabStop = True
        Me.TabBackColorLink.Text = "默认"
        '
        'TabBackColorTip
        '
        Me.TabBackColorTip.AutoSize = True
        Me.TabBackColorTip.Location = New System.Drawing.Point(278, 26)
        Me.TabBackColorTip.Name = "TabBackColorTip"
        Me.TabBackColorTip.Size = New System.Drawing.Size(29, 12)
        Me.TabBackColorTip.TabIndex = 22
        Me.TabBackColorTip.TabStop = True
        Me.TabBackColorTip.Text = "提示颜色"
        '
        'TabFontColor
        '
        Me.TabFontColor.BackColor = System.Drawing.Color.FromArgb(0, 217, 217, 217)
        Me.TabFontColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabFontColor.Location = New System.Drawing.Point(374, 11)
        Me.TabFontColor.Name = "TabFontColor"
        Me.TabFontColor.Size = New System.Drawing.Size(53, 24)
        Me.TabFontColor.TabIndex = 13
        Me.TabFontColor.TabStop = False
        '
        'TabBorderColorLink
        '
        Me.TabBorderColorLink.AutoSize = True
        Me.TabBorderColorLink.Location = New System.Drawing.Point(236, 44)
        Me.TabBorderColorLink.Name = "TabBorderColorLink"
        Me.TabBorderColorLink.Size = New System.Drawing.Size(29, 12)
        Me.TabBorderColorLink.TabIndex = 19
        Me.TabBorderColorLink.TabStop = True
        Me.TabBorderColorLink.Text = "默认"
        '
        'TabBorderColor
        '
        Me.TabBorderColor.BackColor = System.Drawing.Color.FromArgb(0, 217, 217, 217)
        Me.TabBorderColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabBorderColor.Location = New System.Drawing.Point(146, 38)
        Me.TabBorderColor.Name = "TabBorderColor"
        Me.TabBorderColor.Size = New System.Drawing.Size(84, 24)
        Me.TabBorderColor.TabIndex = 18
        Me.TabBorderColor.TabStop = False
        '
        'TabWinLineColorLink
        '
        Me.TabWinLineColorLink.AutoSize = True
        Me.TabWinLineColorLink.Location = New System.Drawing.Point(236, 76)
        Me.TabWinLineColorLink.Name = "TabWinLineColorLink"
        Me.TabWinLineColorLink.Size = New System.Drawing.Size(29, 12)
        Me.TabWinLineColorLink.TabIndex = 17
        Me.TabWinLineColorLink.TabStop = True
        Me.TabWinLineColorLink.Text = "默认"
        '
        'TabWinLineColor
        '
        Me.TabWinLineColor.BackColor = System.Drawing.Color.FromArgb(0, 217, 217, 217)
        Me.TabWinLineColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabWinLineColor.Location = New System.Drawing.Point(146, 68)
        Me.TabWinLineColor.Name = "TabWinLineColor"
        Me.TabWinLineColor.Size = New System.Drawing.Size(84, 24)
        Me.TabWinLineColor.TabIndex = 16
        Me.TabWinLineColor.TabStop = False
        '
        'Button5
        '
        Me.Button5.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button5.Location = New System.Drawing.Point(208, 236)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(109, 23)
        Me.Button5.TabIndex = 15
        Me.Button5.Text = "还原所有设置"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'FontYSlink
        '
        Me.FontYSlink.AutoSize = True
        Me.FontYSlink.Location = New System.Drawing.Point(433, 16)
        Me.FontYSlink.Name = "FontYSlink"
        Me.FontYSlink.Size = New System.Drawing.Size(29, 12)
        Me.FontYSlink.TabIndex = 14
        Me.FontYSlink.TabStop = True
        Me.FontYSlink.Text = "默认"
        '
        'TabFontName
        '
        Me.TabFontName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TabFontName.FormattingEnabled = True
        Me.TabFontName.Location = New System.Drawing.Point(86, 10)
        Me.TabFontName.Name = "TabFontName"
        Me.TabFontName.Size = New System.Drawing.Size(164, 20)
        Me.TabFontName.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 76)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(137, 12)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "允许用户选择单个单元格"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(101, 12)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "允许用户选择单行"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(268, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 12)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "对区域排序无效果，对导入无效果慎用"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 12)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "允许用户使用星标"
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(86, 236)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "还原默认"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button4.Location = New System.Drawing.Point(351, 236)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 5
        Me.Button4.Text = "取消"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TabSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(492, 307)
        Me.Controls.Add(Me.TabControl1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TabSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "区域标签设置"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TabBackColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabBackColorHove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabBackColorDeActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabBackColorActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabFontColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabBorderColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabWinLineColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents MBQ_OneExcel As System.Windows.Forms.CheckBox
    Friend WithEvents MBQ_SZQY As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents MBQ_SJ As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MBQ_Print As System.Windows.Forms.CheckBox
    Friend WithEvents MBQ_AddStar As System.Windows.Forms.CheckBox
    Friend WithEvents MBQ_CanDrag As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabFontName As System.Windows.Forms.ComboBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents TabFontColor As PictureBox
    Friend WithEvents FontYSlink As System.Windows.Forms.LinkLabel
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TabWinLineColorLink As System.Windows.Forms.LinkLabel
    Friend WithEvents TabWinLineColor As PictureBox
    Friend WithEvents TabBorderColorLink As System.Windows.Forms.LinkLabel
    Friend WithEvents TabBorderColor As PictureBox
    Friend WithEvents TabBackColorLink As System.Windows.Forms.LinkLabel
    Friend WithEvents TabBackColor As PictureBox
    Friend WithEvents TabBackColorTip As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabBackColorActive As PictureBox
    Friend WithEvents TabBackColorActiveLink As System.Windows.Forms.LinkLabel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TabBackColorDeActive As PictureBox
    Friend WithEvents TabBackColorDeActiveLink As System.Windows.Forms.LinkLabel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TabBackColorHove As PictureBox
    Friend WithEvents TabBackColorHoveLink As System.Windows.Forms.LinkLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TabBackColorMode1 As System.Windows.Forms.RadioButton
    Friend WithEvents TabBackColorMode2 As System.Windows.Forms.RadioButton
    Friend WithEvents MBQ_TIP As System.Windows.Forms.CheckBox
End Class
