Partial Public Class ExcelToolboxForm11
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.批注 = New System.Windows.Forms.TabPage()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.替换批注内容 = New System.Windows.Forms.Button()
        Me.Command45 = New System.Windows.Forms.Button()
        Me.Command111 = New System.Windows.Forms.Button()
        Me.Command102 = New System.Windows.Forms.Button()
        Me.Command109 = New System.Windows.Forms.Button()
        Me.Command110 = New System.Windows.Forms.Button()
        Me.Command84 = New System.Windows.Forms.Button()
        Me.颜色 = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Command50 = New System.Windows.Forms.Button()
        Me.Command49 = New System.Windows.Forms.Button()
        Me.超链接 = New System.Windows.Forms.TabPage()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Command103 = New System.Windows.Forms.Button()
        Me.读取超链接内容 = New System.Windows.Forms.Button()
        Me.Command46 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.删除 = New System.Windows.Forms.TabPage()
        Me.Command81 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Command83 = New System.Windows.Forms.Button()
        Me.简繁 = New System.Windows.Forms.TabPage()
        Me.Command42 = New System.Windows.Forms.Button()
        Me.Command43 = New System.Windows.Forms.Button()
        Me.公式 = New System.Windows.Forms.TabPage()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Command47 = New System.Windows.Forms.Button()
        Me.其他 = New System.Windows.Forms.TabPage()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Command101 = New System.Windows.Forms.Button()
        Me.Command113 = New System.Windows.Forms.Button()
        Me.Command100 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Command48 = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.WorkbookRadio = New System.Windows.Forms.RadioButton()
        Me.ActiveSheetRadio = New System.Windows.Forms.RadioButton()
        Me.SelectionRadio = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chk_PLnotClosing = New System.Windows.Forms.CheckBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Frame1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.批注.SuspendLayout()
        Me.颜色.SuspendLayout()
        Me.超链接.SuspendLayout()
        Me.删除.SuspendLayout()
        Me.简繁.SuspendLayout()
        Me.公式.SuspendLayout()
        Me.其他.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Frame1.Controls.Add(Me.TabControl1)
        Me.Frame1.Controls.Add(Me.Frame2)
        Me.Frame1.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Frame1.Location = New System.Drawing.Point(0, 1)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame1.Name = CStr(GetLocalizedString(44254))
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(455, 264)
        Me.Frame1.TabIndex = 46
        Me.Frame1.TabStop = False
        Me.Frame1.Text = ResourceLoader.StringResources.GetString(176846)
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.批注)
        Me.TabControl1.Controls.Add(Me.颜色)
        Me.TabControl1.Controls.Add(Me.超链接)
        Me.TabControl1.Controls.Add(Me.删除)
        Me.TabControl1.Controls.Add(Me.简繁)
        Me.TabControl1.Controls.Add(Me.公式)
        Me.TabControl1.Controls.Add(Me.其他)
        Me.TabControl1.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.TabControl1.ItemSize = New System.Drawing.Size(60, 25)
        Me.TabControl1.Location = New System.Drawing.Point(9, 62)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabControl1.Name = ResourceLoader.StringResources.GetString(7320)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(441, 198)
        Me.TabControl1.TabIndex = 158
        '
        '批注
        '
        Me.批注.Controls.Add(Me.Button11)
        Me.批注.Controls.Add(Me.Button3)
        Me.批注.Controls.Add(Me.替换批注内容)
        Me.批注.Controls.Add(Me.Command45)
        Me.批注.Controls.Add(Me.Command111)
        Me.批注.Controls.Add(Me.Command102)
        Me.批注.Controls.Add(Me.Command109)
        Me.批注.Controls.Add(Me.Command110)
        Me.批注.Controls.Add(Me.Command84)
        Me.批注.Location = New System.Drawing.Point(4, 29)
        Me.批注.Margin = New System.Windows.Forms.Padding(2)
        Me.批注.Name = CStr(GetLocalizedString(129986))
        Me.批注.Padding = New System.Windows.Forms.Padding(2)
        Me.批注.Size = New System.Drawing.Size(433, 165)
        Me.批注.TabIndex = 0
        Me.批注.Text = ResourceLoader.StringResources.GetString(129986)
        Me.批注.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Button11.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Button11.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Button11.Location = New System.Drawing.Point(299, 116)
        Me.Button11.Margin = New System.Windows.Forms.Padding(2)
        Me.Button11.Name = ResourceLoader.StringResources.GetString(109406)
        Me.Button11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button11.Size = New System.Drawing.Size(111, 35)
        Me.Button11.TabIndex = 157
        Me.Button11.Tag = GetLocalizedString(28118)
        Me.Button11.Text = CStr(GetLocalizedString(361560))
        Me.ToolTip1.SetToolTip(Me.Button11, ResourceLoader.StringResources.GetString(539208))
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Button3.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Button3.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Button3.Location = New System.Drawing.Point(160, 115)
        Me.Button3.Margin = New System.Windows.Forms.Padding(2)
        Me.Button3.Name = ResourceLoader.StringResources.GetString(2820)
        Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button3.Size = New System.Drawing.Size(111, 35)
        Me.Button3.TabIndex = 156
        Me.Button3.Tag = ""
        Me.Button3.Text = ResourceLoader.StringResources.GetString(361544)
        Me.ToolTip1.SetToolTip(Me.Button3, ResourceLoader.StringResources.GetString(539242))
        Me.Button3.UseVisualStyleBackColor = False
        '
        '替换批注内容
        '
        Me.替换批注内容.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.替换批注内容.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.替换批注内容.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.替换批注内容.Location = New System.Drawing.Point(299, 15)
        Me.替换批注内容.Margin = New System.Windows.Forms.Padding(2)
        Me.替换批注内容.Name = CStr(GetLocalizedString(361862))
        Me.替换批注内容.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.替换批注内容.Size = New System.Drawing.Size(111, 35)
        Me.替换批注内容.TabIndex = 155
        Me.替换批注内容.Tag = GetLocalizedString(155028)
        Me.替换批注内容.Text = ResourceLoader.StringResources.GetString(361862)
        Me.ToolTip1.SetToolTip(Me.替换批注内容, ResourceLoader.StringResources.GetString(539392))
        Me.替换批注内容.UseVisualStyleBackColor = False
        '
        'Command45
        '
        Me.Command45.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Command45.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Command45.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Command45.Location = New System.Drawing.Point(11, 67)
        Me.Command45.Margin = New System.Windows.Forms.Padding(2)
        Me.Command45.Name = ResourceLoader.StringResources.GetString(539482)
        Me.Command45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command45.Size = New System.Drawing.Size(129, 35)
        Me.Command45.TabIndex = 138
        Me.Command45.Tag = GetLocalizedString(28118)
        Me.Command45.Text = CStr(GetLocalizedString(361456))
        Me.ToolTip1.SetToolTip(Me.Command45, ResourceLoader.StringResources.GetString(539504))
        Me.Command45.UseVisualStyleBackColor = False
        '
        'Command111
        '
        Me.Command111.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Command111.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Command111.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Command111.Location = New System.Drawing.Point(160, 68)
        Me.Command111.Margin = New System.Windows.Forms.Padding(2)
        Me.Command111.Name = ResourceLoader.StringResources.GetString(539522)
        Me.Command111.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command111.Size = New System.Drawing.Size(111, 35)
        Me.Command111.TabIndex = 154
        Me.Command111.Tag = ResourceLoader.StringResources.GetString(28118)
        Me.Command111.Text = CStr(GetLocalizedString(361792))
        Me.ToolTip1.SetToolTip(Me.Command111, CStr(GetLocalizedString(539546)))
        Me.Command111.UseVisualStyleBackColor = False
        '
        'Command102
        '
        Me.Command102.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Command102.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Command102.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Command102.Location = New System.Drawing.Point(160, 15)
        Me.Command102.Margin = New System.Windows.Forms.Padding(2)
        Me.Command102.Name = ResourceLoader.StringResources.GetString(539690)
        Me.Command102.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command102.Size = New System.Drawing.Size(111, 35)
        Me.Command102.TabIndex = 150
        Me.Command102.Tag = ResourceLoader.StringResources.GetString(155028)
        Me.Command102.Text = CStr(GetLocalizedString(27756))
        Me.ToolTip1.SetToolTip(Me.Command102, CStr(GetLocalizedString(539714)))
        Me.Command102.UseVisualStyleBackColor = False
        '
        'Command109
        '
        Me.Command109.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Command109.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Command109.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Command109.Location = New System.Drawing.Point(11, 15)
        Me.Command109.Margin = New System.Windows.Forms.Padding(2)
        Me.Command109.Name = ResourceLoader.StringResources.GetString(539794)
        Me.Command109.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command109.Size = New System.Drawing.Size(129, 35)
        Me.Command109.TabIndex = 152
        Me.Command109.Tag = GetLocalizedString(155028)
        Me.Command109.Text = CStr(GetLocalizedString(361532))
        Me.ToolTip1.SetToolTip(Me.Command109, CStr(GetLocalizedString(539818)))
        Me.Command109.UseVisualStyleBackColor = False
        '
        'Command110
        '
        Me.Command110.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Command110.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Command110.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Command110.Location = New System.Drawing.Point(11, 116)
        Me.Command110.Margin = New System.Windows.Forms.Padding(2)
        Me.Command110.Name = ResourceLoader.StringResources.GetString(539896)
        Me.Command110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command110.Size = New System.Drawing.Size(129, 35)
        Me.Command110.TabIndex = 153
        Me.Command110.Tag = ResourceLoader.StringResources.GetString(155028)
        Me.Command110.Text = ResourceLoader.StringResources.GetString(20704)
        Me.ToolTip1.SetToolTip(Me.Command110, CStr(GetLocalizedString(539920)))
        Me.Command110.UseVisualStyleBackColor = False
        '
        'Command84
        '
        Me.Command84.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Command84.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Command84.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Command84.Location = New System.Drawing.Point(299, 67)
        Me.Command84.Margin = New System.Windows.Forms.Padding(2)
        Me.Command84.Name = CStr(GetLocalizedString(540010))
        Me.Command84.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command84.Size = New System.Drawing.Size(111, 35)
        Me.Command84.TabIndex = 146
        Me.Command84.Tag = ResourceLoader.StringResources.GetString(28118)
        Me.Command84.Text = ResourceLoader.StringResources.GetString(361684)
        Me.ToolTip1.SetToolTip(Me.Command84, CStr(GetLocalizedString(540032)))
        Me.Command84.UseVisualStyleBackColor = False
        '
        '颜色
        '
        Me.颜色.Controls.Add(Me.Label3)
        Me.颜色.Controls.Add(Me.Label9)
        Me.颜色.Controls.Add(Me.Label8)
        Me.颜色.Controls.Add(Me.Button5)
        Me.颜色.Controls.Add(Me.LinkLabel1)
        Me.颜色.Controls.Add(Me.Label2)
        Me.颜色.Controls.Add(Me.Command50)
        Me.颜色.Controls.Add(Me.Command49)
        Me.颜色.Location = New System.Drawing.Point(4, 29)
        Me.颜色.Margin = New System.Windows.Forms.Padding(2)
        Me.颜色.Name = CStr(GetLocalizedString(321676))
        Me.颜色.Padding = New System.Windows.Forms.Padding(2)
        Me.颜色.Size = New System.Drawing.Size(433, 165)
        Me.颜色.TabIndex = 1
        Me.颜色.Text = ResourceLoader.StringResources.GetString(321676)
        Me.颜色.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = ColorSlots.GetValue(ColorSlots.HotTrack)
        Me.Label3.Location = New System.Drawing.Point(18, 62)
        Me.Label3.Name = ResourceLoader.StringResources.GetString(2462)
        Me.Label3.Size = New System.Drawing.Size(269, 12)
        Me.Label3.TabIndex = 149
        Me.Label3.Text = ResourceLoader.StringResources.GetString(540366)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font(CStr(GetLocalizedString(2690)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.ForeColor = ColorSlots.GetValue(ColorSlots.Blue)
        Me.Label9.Location = New System.Drawing.Point(14, 105)
        Me.Label9.Name = ResourceLoader.StringResources.GetString(6802)
        Me.Label9.Size = New System.Drawing.Size(413, 12)
        Me.Label9.TabIndex = 148
        Me.Label9.Text = ResourceLoader.StringResources.GetString(540414)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font(ResourceLoader.StringResources.GetString(2690), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.ForeColor = ColorSlots.GetValue(ColorSlots.Blue)
        Me.Label8.Location = New System.Drawing.Point(14, 83)
        Me.Label8.Name = ResourceLoader.StringResources.GetString(6898)
        Me.Label8.Size = New System.Drawing.Size(341, 12)
        Me.Label8.TabIndex = 147
        Me.Label8.Text = CStr(GetLocalizedString(540486))
        '
        'Button5
        '
        Me.Button5.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Button5.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Button5.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Button5.Location = New System.Drawing.Point(299, 20)
        Me.Button5.Margin = New System.Windows.Forms.Padding(2)
        Me.Button5.Name = ResourceLoader.StringResources.GetString(7022)
        Me.Button5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button5.Size = New System.Drawing.Size(109, 32)
        Me.Button5.TabIndex = 146
        Me.Button5.Tag = ResourceLoader.StringResources.GetString(28118)
        Me.Button5.Text = CStr(GetLocalizedString(361600))
        Me.ToolTip1.SetToolTip(Me.Button5, CStr(GetLocalizedString(540546)))
        Me.Button5.UseVisualStyleBackColor = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.LinkLabel1.Location = New System.Drawing.Point(345, 133)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel1.Name = ResourceLoader.StringResources.GetString(2990)
        Me.LinkLabel1.Size = New System.Drawing.Size(53, 12)
        Me.LinkLabel1.TabIndex = 145
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = ResourceLoader.StringResources.GetString(272990)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font(CStr(GetLocalizedString(2690)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = ColorSlots.GetValue(ColorSlots.HotTrack)
        Me.Label2.Location = New System.Drawing.Point(15, 133)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = CStr(GetLocalizedString(2496))
        Me.Label2.Size = New System.Drawing.Size(317, 12)
        Me.Label2.TabIndex = 144
        Me.Label2.Text = ResourceLoader.StringResources.GetString(540624)
        '
        'Command50
        '
        Me.Command50.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Command50.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Command50.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Command50.Location = New System.Drawing.Point(160, 20)
        Me.Command50.Margin = New System.Windows.Forms.Padding(2)
        Me.Command50.Name = CStr(GetLocalizedString(540680))
        Me.Command50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command50.Size = New System.Drawing.Size(109, 32)
        Me.Command50.TabIndex = 143
        Me.Command50.Tag = ResourceLoader.StringResources.GetString(28118)
        Me.Command50.Text = ResourceLoader.StringResources.GetString(361588)
        Me.ToolTip1.SetToolTip(Me.Command50, CStr(GetLocalizedString(540702)))
        Me.Command50.UseVisualStyleBackColor = False
        '
        'Command49
        '
        Me.Command49.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Command49.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Command49.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Command49.Location = New System.Drawing.Point(17, 20)
        Me.Command49.Margin = New System.Windows.Forms.Padding(2)
        Me.Command49.Name = ResourceLoader.StringResources.GetString(540734)
        Me.Command49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command49.Size = New System.Drawing.Size(109, 32)
        Me.Command49.TabIndex = 142
        Me.Command49.Tag = ResourceLoader.StringResources.GetString(28118)
        Me.Command49.Text = CStr(GetLocalizedString(361576))
        Me.ToolTip1.SetToolTip(Me.Command49, CStr(GetLocalizedString(540756)))
        Me.Command49.UseVisualStyleBackColor = False
        '
        '超链接
        '
        Me.超链接.Controls.Add(Me.Button12)
        Me.超链接.Controls.Add(Me.Command103)
        Me.超链接.Controls.Add(Me.读取超链接内容)
        Me.超链接.Controls.Add(Me.Command46)
        Me.超链接.Controls.Add(Me.Button1)
        Me.超链接.Location = New System.Drawing.Point(4, 29)
        Me.超链接.Margin = New System.Windows.Forms.Padding(2)
        Me.超链接.Name = CStr(GetLocalizedString(540790))
        Me.超链接.Size = New System.Drawing.Size(433, 165)
        Me.超链接.TabIndex = 3
        Me.超链接.Text = ResourceLoader.StringResources.GetString(540790)
        Me.超链接.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Button12.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Button12.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Button12.Location = New System.Drawing.Point(6, 92)
        Me.Button12.Margin = New System.Windows.Forms.Padding(2)
        Me.Button12.Name = ResourceLoader.StringResources.GetString(109122)
        Me.Button12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button12.Size = New System.Drawing.Size(129, 31)
        Me.Button12.TabIndex = 158
        Me.Button12.Tag = ResourceLoader.StringResources.GetString(28118)
        Me.Button12.Text = CStr(GetLocalizedString(361500))
        Me.ToolTip1.SetToolTip(Me.Button12, CStr(GetLocalizedString(540800)))
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Command103
        '
        Me.Command103.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Command103.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Command103.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Command103.Location = New System.Drawing.Point(154, 39)
        Me.Command103.Margin = New System.Windows.Forms.Padding(2)
        Me.Command103.Name = CStr(GetLocalizedString(540892))
        Me.Command103.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command103.Size = New System.Drawing.Size(118, 31)
        Me.Command103.TabIndex = 151
        Me.Command103.Tag = GetLocalizedString(28118)
        Me.Command103.Text = CStr(GetLocalizedString(361518))
        Me.ToolTip1.SetToolTip(Me.Command103, ResourceLoader.StringResources.GetString(540916))
        Me.Command103.UseVisualStyleBackColor = False
        '
        '读取超链接内容
        '
        Me.读取超链接内容.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.读取超链接内容.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.读取超链接内容.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.读取超链接内容.Location = New System.Drawing.Point(6, 39)
        Me.读取超链接内容.Margin = New System.Windows.Forms.Padding(2)
        Me.读取超链接内容.Name = ResourceLoader.StringResources.GetString(361482)
        Me.读取超链接内容.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.读取超链接内容.Size = New System.Drawing.Size(129, 31)
        Me.读取超链接内容.TabIndex = 157
        Me.读取超链接内容.Tag = ResourceLoader.StringResources.GetString(28118)
        Me.读取超链接内容.Text = ResourceLoader.StringResources.GetString(361482)
        Me.ToolTip1.SetToolTip(Me.读取超链接内容, ResourceLoader.StringResources.GetString(541102))
        Me.读取超链接内容.UseVisualStyleBackColor = False
        '
        'Command46
        '
        Me.Command46.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Command46.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Command46.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Command46.Location = New System.Drawing.Point(298, 39)
        Me.Command46.Margin = New System.Windows.Forms.Padding(2)
        Me.Command46.Name = CStr(GetLocalizedString(541174))
        Me.Command46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command46.Size = New System.Drawing.Size(118, 31)
        Me.Command46.TabIndex = 139
        Me.Command46.Tag = ResourceLoader.StringResources.GetString(28118)
        Me.Command46.Text = CStr(GetLocalizedString(361468))
        Me.ToolTip1.SetToolTip(Me.Command46, CStr(GetLocalizedString(541196)))
        Me.Command46.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Button1.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Button1.Font = New System.Drawing.Font(ResourceLoader.StringResources.GetString(2690), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Button1.Location = New System.Drawing.Point(246, 92)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = ResourceLoader.StringResources.GetString(2752)
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(170, 31)
        Me.Button1.TabIndex = 156
        Me.Button1.Tag = ResourceLoader.StringResources.GetString(28118)
        Me.Button1.Text = ResourceLoader.StringResources.GetString(361822)
        Me.ToolTip1.SetToolTip(Me.Button1, CStr(GetLocalizedString(541218)))
        Me.Button1.UseVisualStyleBackColor = False
        '
        '删除
        '
        Me.删除.Controls.Add(Me.Command81)
        Me.删除.Controls.Add(Me.Button2)
        Me.删除.Controls.Add(Me.Command83)
        Me.删除.Location = New System.Drawing.Point(4, 29)
        Me.删除.Margin = New System.Windows.Forms.Padding(2)
        Me.删除.Name = CStr(GetLocalizedString(42740))
        Me.删除.Size = New System.Drawing.Size(433, 165)
        Me.删除.TabIndex = 4
        Me.删除.Text = CStr(GetLocalizedString(42740))
        Me.删除.UseVisualStyleBackColor = True
        '
        'Command81
        '
        Me.Command81.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Command81.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Command81.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Command81.Location = New System.Drawing.Point(6, 31)
        Me.Command81.Margin = New System.Windows.Forms.Padding(2)
        Me.Command81.Name = ResourceLoader.StringResources.GetString(541414)
        Me.Command81.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command81.Size = New System.Drawing.Size(128, 35)
        Me.Command81.TabIndex = 144
        Me.Command81.Tag = GetLocalizedString(28118)
        Me.Command81.Text = ResourceLoader.StringResources.GetString(361638)
        Me.ToolTip1.SetToolTip(Me.Command81, ResourceLoader.StringResources.GetString(541436))
        Me.Command81.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Button2.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Button2.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Button2.Location = New System.Drawing.Point(6, 90)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.Button2.Name = ResourceLoader.StringResources.GetString(2786)
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button2.Size = New System.Drawing.Size(128, 35)
        Me.Button2.TabIndex = 156
        Me.Button2.Tag = GetLocalizedString(28118)
        Me.Button2.Text = ResourceLoader.StringResources.GetString(361846)
        Me.ToolTip1.SetToolTip(Me.Button2, ResourceLoader.StringResources.GetString(541468))
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Command83
        '
        Me.Command83.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Command83.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Command83.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Command83.Location = New System.Drawing.Point(165, 31)
        Me.Command83.Margin = New System.Windows.Forms.Padding(2)
        Me.Command83.Name = CStr(GetLocalizedString(541664))
        Me.Command83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command83.Size = New System.Drawing.Size(117, 35)
        Me.Command83.TabIndex = 145
        Me.Command83.Tag = GetLocalizedString(28118)
        Me.Command83.Text = ResourceLoader.StringResources.GetString(364624)
        Me.ToolTip1.SetToolTip(Me.Command83, CStr(GetLocalizedString(541686)))
        Me.Command83.UseVisualStyleBackColor = False
        '
        '简繁
        '
        Me.简繁.Controls.Add(Me.Command42)
        Me.简繁.Controls.Add(Me.Command43)
        Me.简繁.Location = New System.Drawing.Point(4, 29)
        Me.简繁.Margin = New System.Windows.Forms.Padding(2)
        Me.简繁.Name = ResourceLoader.StringResources.GetString(541716)
        Me.简繁.Size = New System.Drawing.Size(433, 165)
        Me.简繁.TabIndex = 5
        Me.简繁.Text = CStr(GetLocalizedString(541716))
        Me.简繁.UseVisualStyleBackColor = True
        '
        'Command42
        '
        Me.Command42.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Command42.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Command42.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Command42.Location = New System.Drawing.Point(14, 67)
        Me.Command42.Margin = New System.Windows.Forms.Padding(2)
        Me.Command42.Name = ResourceLoader.StringResources.GetString(541724)
        Me.Command42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command42.Size = New System.Drawing.Size(127, 32)
        Me.Command42.TabIndex = 135
        Me.Command42.Tag = GetLocalizedString(28118)
        Me.Command42.Text = ResourceLoader.StringResources.GetString(361428)
        Me.ToolTip1.SetToolTip(Me.Command42, CStr(GetLocalizedString(541746)))
        Me.Command42.UseVisualStyleBackColor = False
        '
        'Command43
        '
        Me.Command43.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Command43.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Command43.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Command43.Location = New System.Drawing.Point(161, 67)
        Me.Command43.Margin = New System.Windows.Forms.Padding(2)
        Me.Command43.Name = CStr(GetLocalizedString(541774))
        Me.Command43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command43.Size = New System.Drawing.Size(127, 32)
        Me.Command43.TabIndex = 136
        Me.Command43.Tag = ResourceLoader.StringResources.GetString(28118)
        Me.Command43.Text = CStr(GetLocalizedString(361442))
        Me.ToolTip1.SetToolTip(Me.Command43, CStr(GetLocalizedString(541796)))
        Me.Command43.UseVisualStyleBackColor = False
        '
        '公式
        '
        Me.公式.BackColor = ColorSlots.GetValue(ColorSlots.Window)
        Me.公式.Controls.Add(Me.Button16)
        Me.公式.Controls.Add(Me.Button15)
        Me.公式.Controls.Add(Me.Command47)
        Me.公式.Location = New System.Drawing.Point(4, 29)
        Me.公式.Name = ResourceLoader.StringResources.GetString(273746)
        Me.公式.Size = New System.Drawing.Size(433, 165)
        Me.公式.TabIndex = 7
        Me.公式.Text = ResourceLoader.StringResources.GetString(273746)
        '
        'Button15
        '
        Me.Button15.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Button15.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Button15.Font = New System.Drawing.Font(CStr(GetLocalizedString(2690)), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button15.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Button15.Location = New System.Drawing.Point(5, 85)
        Me.Button15.Margin = New System.Windows.Forms.Padding(2)
        Me.Button15.Name = ResourceLoader.StringResources.GetString(440246)
        Me.Button15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button15.Size = New System.Drawing.Size(233, 35)
        Me.Button15.TabIndex = 142
        Me.Button15.Tag = ResourceLoader.StringResources.GetString(28118)
        Me.Button15.Text = ResourceLoader.StringResources.GetString(361732)
        Me.ToolTip1.SetToolTip(Me.Button15, ResourceLoader.StringResources.GetString(541824))
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Command47
        '
        Me.Command47.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Command47.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Command47.Font = New System.Drawing.Font(ResourceLoader.StringResources.GetString(2690), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Command47.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Command47.Location = New System.Drawing.Point(5, 36)
        Me.Command47.Margin = New System.Windows.Forms.Padding(2)
        Me.Command47.Name = ResourceLoader.StringResources.GetString(541984)
        Me.Command47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command47.Size = New System.Drawing.Size(233, 35)
        Me.Command47.TabIndex = 141
        Me.Command47.Tag = ResourceLoader.StringResources.GetString(28118)
        Me.Command47.Text = CStr(GetLocalizedString(361700))
        Me.ToolTip1.SetToolTip(Me.Command47, ResourceLoader.StringResources.GetString(542006))
        Me.Command47.UseVisualStyleBackColor = False
        '
        '其他
        '
        Me.其他.Controls.Add(Me.Button14)
        Me.其他.Controls.Add(Me.Button13)
        Me.其他.Controls.Add(Me.Button10)
        Me.其他.Controls.Add(Me.Button7)
        Me.其他.Controls.Add(Me.Button6)
        Me.其他.Controls.Add(Me.Command101)
        Me.其他.Controls.Add(Me.Command113)
        Me.其他.Controls.Add(Me.Command100)
        Me.其他.Controls.Add(Me.Button4)
        Me.其他.Controls.Add(Me.Command48)
        Me.其他.Location = New System.Drawing.Point(4, 29)
        Me.其他.Margin = New System.Windows.Forms.Padding(2)
        Me.其他.Name = ResourceLoader.StringResources.GetString(111456)
        Me.其他.Size = New System.Drawing.Size(433, 165)
        Me.其他.TabIndex = 6
        Me.其他.Text = CStr(GetLocalizedString(111456))
        Me.其他.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Button14.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Button14.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Button14.Location = New System.Drawing.Point(10, 126)
        Me.Button14.Margin = New System.Windows.Forms.Padding(2)
        Me.Button14.Name = ResourceLoader.StringResources.GetString(129636)
        Me.Button14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button14.Size = New System.Drawing.Size(125, 32)
        Me.Button14.TabIndex = 160
        Me.Button14.Tag = ResourceLoader.StringResources.GetString(28118)
        Me.Button14.Text = ResourceLoader.StringResources.GetString(361898)
        Me.ToolTip1.SetToolTip(Me.Button14, ResourceLoader.StringResources.GetString(542150))
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Button13.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Button13.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Button13.Location = New System.Drawing.Point(307, 90)
        Me.Button13.Margin = New System.Windows.Forms.Padding(2)
        Me.Button13.Name = ResourceLoader.StringResources.GetString(129014)
        Me.Button13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button13.Size = New System.Drawing.Size(112, 32)
        Me.Button13.TabIndex = 159
        Me.Button13.Tag = ResourceLoader.StringResources.GetString(28118)
        Me.Button13.Text = CStr(GetLocalizedString(361938))
        Me.ToolTip1.SetToolTip(Me.Button13, CStr(GetLocalizedString(542236)))
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Button10.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Button10.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Button10.Location = New System.Drawing.Point(155, 90)
        Me.Button10.Margin = New System.Windows.Forms.Padding(2)
        Me.Button10.Name = ResourceLoader.StringResources.GetString(60556)
        Me.Button10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button10.Size = New System.Drawing.Size(137, 32)
        Me.Button10.TabIndex = 158
        Me.Button10.Tag = ResourceLoader.StringResources.GetString(28118)
        Me.Button10.Text = ResourceLoader.StringResources.GetString(361916)
        Me.ToolTip1.SetToolTip(Me.Button10, CStr(GetLocalizedString(542354)))
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Button7.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Button7.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Button7.Location = New System.Drawing.Point(10, 90)
        Me.Button7.Margin = New System.Windows.Forms.Padding(2)
        Me.Button7.Name = CStr(GetLocalizedString(60178))
        Me.Button7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button7.Size = New System.Drawing.Size(125, 32)
        Me.Button7.TabIndex = 157
        Me.Button7.Tag = ResourceLoader.StringResources.GetString(28118)
        Me.Button7.Text = ResourceLoader.StringResources.GetString(361878)
        Me.ToolTip1.SetToolTip(Me.Button7, ResourceLoader.StringResources.GetString(542418))
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Button6.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Button6.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Button6.Location = New System.Drawing.Point(307, 10)
        Me.Button6.Margin = New System.Windows.Forms.Padding(2)
        Me.Button6.Name = CStr(GetLocalizedString(48410))
        Me.Button6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button6.Size = New System.Drawing.Size(112, 32)
        Me.Button6.TabIndex = 156
        Me.Button6.Tag = ResourceLoader.StringResources.GetString(5222)
        Me.Button6.Text = ResourceLoader.StringResources.GetString(90562)
        Me.ToolTip1.SetToolTip(Me.Button6, ResourceLoader.StringResources.GetString(542520))
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Command101
        '
        Me.Command101.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Command101.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Command101.Font = New System.Drawing.Font(CStr(GetLocalizedString(2690)), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Command101.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Command101.Location = New System.Drawing.Point(10, 48)
        Me.Command101.Margin = New System.Windows.Forms.Padding(2)
        Me.Command101.Name = ResourceLoader.StringResources.GetString(542662)
        Me.Command101.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command101.Size = New System.Drawing.Size(152, 32)
        Me.Command101.TabIndex = 149
        Me.Command101.Tag = GetLocalizedString(28118)
        Me.Command101.Text = ResourceLoader.StringResources.GetString(361612)
        Me.ToolTip1.SetToolTip(Me.Command101, ResourceLoader.StringResources.GetString(542686))
        Me.Command101.UseVisualStyleBackColor = False
        '
        'Command113
        '
        Me.Command113.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Command113.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Command113.Font = New System.Drawing.Font(CStr(GetLocalizedString(2690)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Command113.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Command113.Location = New System.Drawing.Point(10, 10)
        Me.Command113.Margin = New System.Windows.Forms.Padding(2)
        Me.Command113.Name = ResourceLoader.StringResources.GetString(542752)
        Me.Command113.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command113.Size = New System.Drawing.Size(152, 32)
        Me.Command113.TabIndex = 155
        Me.Command113.Tag = ResourceLoader.StringResources.GetString(28118)
        Me.Command113.Text = CStr(GetLocalizedString(364642))
        Me.ToolTip1.SetToolTip(Me.Command113, ResourceLoader.StringResources.GetString(542776))
        Me.Command113.UseVisualStyleBackColor = False
        '
        'Command100
        '
        Me.Command100.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Command100.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Command100.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Command100.Location = New System.Drawing.Point(172, 10)
        Me.Command100.Margin = New System.Windows.Forms.Padding(2)
        Me.Command100.Name = ResourceLoader.StringResources.GetString(542826)
        Me.Command100.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command100.Size = New System.Drawing.Size(120, 32)
        Me.Command100.TabIndex = 148
        Me.Command100.Tag = GetLocalizedString(5222)
        Me.Command100.Text = CStr(GetLocalizedString(332664))
        Me.ToolTip1.SetToolTip(Me.Command100, ResourceLoader.StringResources.GetString(542850))
        Me.Command100.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Button4.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Button4.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Button4.Location = New System.Drawing.Point(307, 49)
        Me.Button4.Margin = New System.Windows.Forms.Padding(2)
        Me.Button4.Name = CStr(GetLocalizedString(6742))
        Me.Button4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button4.Size = New System.Drawing.Size(112, 32)
        Me.Button4.TabIndex = 141
        Me.Button4.Tag = ResourceLoader.StringResources.GetString(28118)
        Me.Button4.Text = CStr(GetLocalizedString(326000))
        Me.ToolTip1.SetToolTip(Me.Button4, ResourceLoader.StringResources.GetString(542992))
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Command48
        '
        Me.Command48.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Command48.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Command48.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Command48.Location = New System.Drawing.Point(172, 49)
        Me.Command48.Margin = New System.Windows.Forms.Padding(2)
        Me.Command48.Name = CStr(GetLocalizedString(543040))
        Me.Command48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command48.Size = New System.Drawing.Size(120, 32)
        Me.Command48.TabIndex = 141
        Me.Command48.Tag = ResourceLoader.StringResources.GetString(28118)
        Me.Command48.Text = CStr(GetLocalizedString(361672))
        Me.ToolTip1.SetToolTip(Me.Command48, CStr(GetLocalizedString(543062)))
        Me.Command48.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Frame2.Controls.Add(Me.WorkbookRadio)
        Me.Frame2.Controls.Add(Me.ActiveSheetRadio)
        Me.Frame2.Controls.Add(Me.SelectionRadio)
        Me.Frame2.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Frame2.Location = New System.Drawing.Point(9, 15)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame2.Name = CStr(GetLocalizedString(17896))
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(441, 41)
        Me.Frame2.TabIndex = 46
        Me.Frame2.TabStop = False
        '
        'WorkbookRadio
        '
        Me.WorkbookRadio.AutoSize = True
        Me.WorkbookRadio.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.WorkbookRadio.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.WorkbookRadio.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.WorkbookRadio.Location = New System.Drawing.Point(219, 17)
        Me.WorkbookRadio.Margin = New System.Windows.Forms.Padding(2)
        Me.WorkbookRadio.Name = CStr(GetLocalizedString(17926))
        Me.WorkbookRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.WorkbookRadio.Size = New System.Drawing.Size(155, 16)
        Me.WorkbookRadio.TabIndex = 87
        Me.WorkbookRadio.TabStop = True
        Me.WorkbookRadio.Text = ResourceLoader.StringResources.GetString(17936)
        Me.WorkbookRadio.UseVisualStyleBackColor = False
        '
        'ActiveSheetRadio
        '
        Me.ActiveSheetRadio.AutoSize = True
        Me.ActiveSheetRadio.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.ActiveSheetRadio.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.ActiveSheetRadio.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.ActiveSheetRadio.Location = New System.Drawing.Point(114, 17)
        Me.ActiveSheetRadio.Margin = New System.Windows.Forms.Padding(2)
        Me.ActiveSheetRadio.Name = ResourceLoader.StringResources.GetString(17962)
        Me.ActiveSheetRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ActiveSheetRadio.Size = New System.Drawing.Size(83, 16)
        Me.ActiveSheetRadio.TabIndex = 86
        Me.ActiveSheetRadio.TabStop = True
        Me.ActiveSheetRadio.Text = CStr(GetLocalizedString(17972))
        Me.ActiveSheetRadio.UseVisualStyleBackColor = False
        '
        'SelectionRadio
        '
        Me.SelectionRadio.AutoSize = True
        Me.SelectionRadio.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.SelectionRadio.Checked = True
        Me.SelectionRadio.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.SelectionRadio.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.SelectionRadio.Location = New System.Drawing.Point(9, 17)
        Me.SelectionRadio.Margin = New System.Windows.Forms.Padding(2)
        Me.SelectionRadio.Name = ResourceLoader.StringResources.GetString(17986)
        Me.SelectionRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SelectionRadio.Size = New System.Drawing.Size(71, 16)
        Me.SelectionRadio.TabIndex = 85
        Me.SelectionRadio.TabStop = True
        Me.SelectionRadio.Text = ResourceLoader.StringResources.GetString(17996)
        Me.SelectionRadio.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 20000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = ResourceLoader.StringResources.GetString(361956)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font(ResourceLoader.StringResources.GetString(2690), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = ColorSlots.GetValue(ColorSlots.HotTrack)
        Me.Label1.Location = New System.Drawing.Point(16, 312)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = CStr(GetLocalizedString(2524))
        Me.Label1.Size = New System.Drawing.Size(395, 12)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = CStr(GetLocalizedString(543090))
        '
        'chk_PLnotClosing
        '
        Me.chk_PLnotClosing.AutoSize = True
        Me.chk_PLnotClosing.Location = New System.Drawing.Point(18, 280)
        Me.chk_PLnotClosing.Margin = New System.Windows.Forms.Padding(2)
        Me.chk_PLnotClosing.Name = ResourceLoader.StringResources.GetString(17764)
        Me.chk_PLnotClosing.Size = New System.Drawing.Size(240, 16)
        Me.chk_PLnotClosing.TabIndex = 48
        Me.chk_PLnotClosing.Text = ResourceLoader.StringResources.GetString(17800)
        Me.chk_PLnotClosing.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(276, 270)
        Me.Button8.Name = ResourceLoader.StringResources.GetString(109018)
        Me.Button8.Size = New System.Drawing.Size(82, 31)
        Me.Button8.TabIndex = 49
        Me.Button8.Text = CStr(GetLocalizedString(13238))
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(363, 270)
        Me.Button9.Name = ResourceLoader.StringResources.GetString(60642)
        Me.Button9.Size = New System.Drawing.Size(82, 31)
        Me.Button9.TabIndex = 50
        Me.Button9.Text = CStr(GetLocalizedString(13254))
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.BackColor = ColorSlots.GetValue(ColorSlots.Control)
        Me.Button16.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.Button16.Font = New System.Drawing.Font(ResourceLoader.StringResources.GetString(2690), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button16.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
        Me.Button16.Location = New System.Drawing.Point(263, 36)
        Me.Button16.Margin = New System.Windows.Forms.Padding(2)
        Me.Button16.Name = CStr(GetLocalizedString(267918))
        Me.Button16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button16.Size = New System.Drawing.Size(151, 35)
        Me.Button16.TabIndex = 143
        Me.Button16.Tag = ResourceLoader.StringResources.GetString(28118)
        Me.Button16.Text = CStr(GetLocalizedString(361768))
        Me.ToolTip1.SetToolTip(Me.Button16, ResourceLoader.StringResources.GetString(543164))
        Me.Button16.UseVisualStyleBackColor = False
        '
        'ExcelToolboxForm11
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(453, 337)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.chk_PLnotClosing)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = CursorObjectSlots.GetValue(CursorObjectSlots.Default)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ResourceLoader.StringResources.GetString(155072)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceLoader.StringResources.GetString(361956)
        Me.Frame1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.批注.ResumeLayout(False)
        Me.颜色.ResumeLayout(False)
        Me.颜色.PerformLayout()
        Me.超链接.ResumeLayout(False)
        Me.删除.ResumeLayout(False)
        Me.简繁.ResumeLayout(False)
        Me.公式.ResumeLayout(False)
        Me.其他.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
