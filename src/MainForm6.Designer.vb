<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm6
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm6))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.WSJT_JTMS_MinExcel = New System.Windows.Forms.CheckBox()
        Me.JTMS = New System.Windows.Forms.CheckBox()
        Me.ZT = New System.Windows.Forms.ComboBox()
        Me.DX = New System.Windows.Forms.ComboBox()
        Me.HT_JT = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.YS = New System.Windows.Forms.Button()
        Me.CX = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.HT_WB = New System.Windows.Forms.Button()
        Me.HT_ZX = New System.Windows.Forms.Button()
        Me.HT_SH = New System.Windows.Forms.Button()
        Me.HT_TY = New System.Windows.Forms.Button()
        Me.HT_JX = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button1.Location = New System.Drawing.Point(8, 16)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(108, 41)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "开始截图"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button1, "点击可开始截图，按下鼠标左键拖动将会框选一个矩形，未按下鼠标之前可通过方向键来实现对选择框的位置进行微调，框选完成后按下回车键即" & _
        "可截取选区内容（或鼠标双击）。")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button13)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Button16)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.Button8)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GroupBox1.Location = New System.Drawing.Point(4, -6)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(1487, 76)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Button13
        '
        Me.Button13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.Location = New System.Drawing.Point(1275, 19)
        Me.Button13.Margin = New System.Windows.Forms.Padding(4)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(41, 39)
        Me.Button13.TabIndex = 12
        Me.Button13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button13, "点击此处可显示插件的帮助文档")
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(1152, 19)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(41, 39)
        Me.Button4.TabIndex = 11
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button4, "刷新程序")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button16.Image = CType(resources.GetObject("Button16.Image"), System.Drawing.Image)
        Me.Button16.Location = New System.Drawing.Point(1193, 19)
        Me.Button16.Margin = New System.Windows.Forms.Padding(4)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(41, 39)
        Me.Button16.TabIndex = 10
        Me.Button16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button16, "释放窗体，以显示标志的EXCEL控件和图片控件。")
        Me.Button16.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.WSJT_JTMS_MinExcel)
        Me.GroupBox2.Controls.Add(Me.JTMS)
        Me.GroupBox2.Controls.Add(Me.ZT)
        Me.GroupBox2.Controls.Add(Me.DX)
        Me.GroupBox2.Controls.Add(Me.HT_JT)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.YS)
        Me.GroupBox2.Controls.Add(Me.CX)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.HT_WB)
        Me.GroupBox2.Controls.Add(Me.HT_ZX)
        Me.GroupBox2.Controls.Add(Me.HT_SH)
        Me.GroupBox2.Controls.Add(Me.HT_TY)
        Me.GroupBox2.Controls.Add(Me.HT_JX)
        Me.GroupBox2.Location = New System.Drawing.Point(325, 0)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(816, 66)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        '
        'WSJT_JTMS_MinExcel
        '
        Me.WSJT_JTMS_MinExcel.AutoSize = True
        Me.WSJT_JTMS_MinExcel.Checked = True
        Me.WSJT_JTMS_MinExcel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.WSJT_JTMS_MinExcel.Location = New System.Drawing.Point(684, 39)
        Me.WSJT_JTMS_MinExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.WSJT_JTMS_MinExcel.Name = "WSJT_JTMS_MinExcel"
        Me.WSJT_JTMS_MinExcel.Size = New System.Drawing.Size(129, 19)
        Me.WSJT_JTMS_MinExcel.TabIndex = 21
        Me.WSJT_JTMS_MinExcel.Text = "精图模式单文件"
        Me.ToolTip1.SetToolTip(Me.WSJT_JTMS_MinExcel, "对于单文件，将在修改编辑文件名后自动最小化EXCEL，若该选项禁用，则不管是单文件" & _
        "还是多文件模式，打开EXCEL后将保持管理编辑状态！")
        Me.WSJT_JTMS_MinExcel.UseVisualStyleBackColor = True
        '
        'JTMS
        '
        Me.JTMS.AutoSize = True
        Me.JTMS.Checked = True
        Me.JTMS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.JTMS.Location = New System.Drawing.Point(684, 18)
        Me.JTMS.Margin = New System.Windows.Forms.Padding(4)
        Me.JTMS.Name = "JTMS"
        Me.JTMS.Size = New System.Drawing.Size(89, 19)
        Me.JTMS.TabIndex = 20
        Me.JTMS.Text = "精图模式"
        Me.ToolTip1.SetToolTip(Me.JTMS, "海天工具箱旗下插件同步精图模式")
        Me.JTMS.UseVisualStyleBackColor = True
        '
        'ZT
        '
        Me.ZT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ZT.FormattingEnabled = True
        Me.ZT.Location = New System.Drawing.Point(461, 28)
        Me.ZT.Margin = New System.Windows.Forms.Padding(4)
        Me.ZT.Name = "ZT"
        Me.ZT.Size = New System.Drawing.Size(156, 23)
        Me.ZT.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.ZT, "选择状态")
        '
        'DX
        '
        Me.DX.FormattingEnabled = True
        Me.DX.Items.AddRange(New Object() {"所有厂", "中兴", "天一", "锦旭和奥凯", "锦旭", "奥凯", "天启", "优胜", "中迅", "亚迅", "创兴", "惠天(天津分公司)", "大宇", "尚华", "广州融兴", "惠天", "奥凯", "威锐康恒", "辰风同益", "不能查的所有者，超过6列的", "选项21", "选项22", "选项23", "选项24", "选项25", "选项26", "选项27", "选项28", "选项29", "选项30", "选项31", "选项32", "选项33", "选项34", "选项35", "选项36", "选项37", "选项38", "选项39", "选项40", "选项41", "选项42", "选项43", "选项44", "选项45", "选项46", "选项47", "选项48", "选项49", "选项50", ""})
        Me.DX.Location = New System.Drawing.Point(625, 28)
        Me.DX.Margin = New System.Windows.Forms.Padding(4)
        Me.DX.Name = "DX"
        Me.DX.Size = New System.Drawing.Size(48, 23)
        Me.DX.TabIndex = 18
        Me.DX.Text = "中迅"
        Me.ToolTip1.SetToolTip(Me.DX, "选择文件类型")
        '
        'HT_JT
        '
        Me.HT_JT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HT_JT.Image = CType(resources.GetObject("HT_JT.Image"), System.Drawing.Image)
        Me.HT_JT.Location = New System.Drawing.Point(177, 20)
        Me.HT_JT.Margin = New System.Windows.Forms.Padding(4)
        Me.HT_JT.Name = "HT_JT"
        Me.HT_JT.Size = New System.Drawing.Size(41, 39)
        Me.HT_JT.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.HT_JT, "精图")
        Me.HT_JT.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(416, 34)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 15)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "文件类型"
        '
        'YS
        '
        Me.YS.BackColor = System.Drawing.Color.LightSkyBlue
        Me.YS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.YS.Location = New System.Drawing.Point(379, 22)
        Me.YS.Margin = New System.Windows.Forms.Padding(4)
        Me.YS.Name = "YS"
        Me.YS.Size = New System.Drawing.Size(33, 35)
        Me.YS.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.YS, "运算")
        Me.YS.UseVisualStyleBackColor = False
        '
        'CX
        '
        Me.CX.FormattingEnabled = True
        Me.CX.Items.AddRange(New Object() {"所有厂", "中兴", "天一", "锦旭和奥凯", "锦旭", "奥凯", "天启", "优胜", "中迅", "亚迅"})
        Me.CX.Location = New System.Drawing.Point(327, 29)
        Me.CX.Margin = New System.Windows.Forms.Padding(4)
        Me.CX.Name = "CX"
        Me.CX.Size = New System.Drawing.Size(48, 23)
        Me.CX.TabIndex = 12
        Me.CX.Text = "天一"
        Me.ToolTip1.SetToolTip(Me.CX, "选择厂牌")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(280, 34)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 15)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "无厂牌"
        '
        'HT_WB
        '
        Me.HT_WB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HT_WB.Image = CType(resources.GetObject("HT_WB.Image"), System.Drawing.Image)
        Me.HT_WB.Location = New System.Drawing.Point(219, 20)
        Me.HT_WB.Margin = New System.Windows.Forms.Padding(4)
        Me.HT_WB.Name = "HT_WB"
        Me.HT_WB.Size = New System.Drawing.Size(41, 39)
        Me.HT_WB.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.HT_WB, "畏狗")
        Me.HT_WB.UseVisualStyleBackColor = True
        '
        'HT_ZX
        '
        Me.HT_ZX.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HT_ZX.Image = CType(resources.GetObject("HT_ZX.Image"), System.Drawing.Image)
        Me.HT_ZX.Location = New System.Drawing.Point(136, 20)
        Me.HT_ZX.Margin = New System.Windows.Forms.Padding(4)
        Me.HT_ZX.Name = "HT_ZX"
        Me.HT_ZX.Size = New System.Drawing.Size(41, 39)
        Me.HT_ZX.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.HT_ZX, "中兴")
        Me.HT_ZX.UseVisualStyleBackColor = True
        '
        'HT_SH
        '
        Me.HT_SH.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HT_SH.Image = CType(resources.GetObject("HT_SH.Image"), System.Drawing.Image)
        Me.HT_SH.Location = New System.Drawing.Point(92, 20)
        Me.HT_SH.Margin = New System.Windows.Forms.Padding(4)
        Me.HT_SH.Name = "HT_SH"
        Me.HT_SH.Size = New System.Drawing.Size(41, 39)
        Me.HT_SH.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.HT_SH, "尚华")
        Me.HT_SH.UseVisualStyleBackColor = True
        '
        'HT_TY
        '
        Me.HT_TY.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HT_TY.Image = CType(resources.GetObject("HT_TY.Image"), System.Drawing.Image)
        Me.HT_TY.Location = New System.Drawing.Point(51, 20)
        Me.HT_TY.Margin = New System.Windows.Forms.Padding(4)
        Me.HT_TY.Name = "HT_TY"
        Me.HT_TY.Size = New System.Drawing.Size(41, 39)
        Me.HT_TY.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.HT_TY, "天一")
        Me.HT_TY.UseVisualStyleBackColor = False
        '
        'HT_JX
        '
        Me.HT_JX.BackColor = System.Drawing.Color.LightGreen
        Me.HT_JX.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HT_JX.Image = CType(resources.GetObject("HT_JX.Image"), System.Drawing.Image)
        Me.HT_JX.Location = New System.Drawing.Point(8, 20)
        Me.HT_JX.Margin = New System.Windows.Forms.Padding(4)
        Me.HT_JX.Name = "HT_JX"
        Me.HT_JX.Size = New System.Drawing.Size(41, 39)
        Me.HT_JX.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.HT_JX, "锦旭")
        Me.HT_JX.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button8.Location = New System.Drawing.Point(124, 15)
        Me.Button8.Margin = New System.Windows.Forms.Padding(4)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(96, 41)
        Me.Button8.TabIndex = 7
        Me.Button8.Text = "矩形选区"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button8, "加强版的截屏抓取功能，支持 自动截屏，滚动截屏，实时预览，合并窗体，窗体缩放，鼠标跟随" & _
        "，自定义格式，热键自定义，图片发送，自动保存，等功能。")
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(1233, 19)
        Me.Button6.Margin = New System.Windows.Forms.Padding(4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(41, 39)
        Me.Button6.TabIndex = 6
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button6, "显示选项卡，红色圆形按钮为显示所有选项卡，绿色圆角矩形按钮为只显示有功能项的选项卡。")
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(1393, 19)
        Me.Button7.Margin = New System.Windows.Forms.Padding(4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(41, 39)
        Me.Button7.TabIndex = 4
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button7, "还原插件窗体至初始化状态")
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.Location = New System.Drawing.Point(228, 16)
        Me.Button5.Margin = New System.Windows.Forms.Padding(4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(96, 41)
        Me.Button5.TabIndex = 5
        Me.Button5.Text = "最小化窗体"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button5, "最小化进阶按钮选项卡")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(1316, 19)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(41, 39)
        Me.Button3.TabIndex = 3
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button3, "移动窗口至屏幕左上角")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(1435, 18)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(41, 39)
        Me.Button2.TabIndex = 2
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button2, "显示所有控件")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Location = New System.Drawing.Point(5, 4)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1039, 427)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(4, 66)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1485, 543)
        Me.Panel1.TabIndex = 3
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "garmera"
        '
        'MainForm6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(1370, 611)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "WSJT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "进阶按钮"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents HT_JX As System.Windows.Forms.Button
    Friend WithEvents HT_TY As System.Windows.Forms.Button
    Friend WithEvents HT_ZX As System.Windows.Forms.Button
    Friend WithEvents HT_SH As System.Windows.Forms.Button
    Friend WithEvents HT_WB As System.Windows.Forms.Button
    Friend WithEvents CX As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents YS As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents HT_JT As System.Windows.Forms.Button
    Friend WithEvents ZT As System.Windows.Forms.ComboBox
    Friend WithEvents DX As System.Windows.Forms.ComboBox
    Friend WithEvents JTMS As System.Windows.Forms.CheckBox
    Friend WithEvents WSJT_JTMS_MinExcel As System.Windows.Forms.CheckBox
End Class
