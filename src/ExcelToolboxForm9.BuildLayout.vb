Partial Class ExcelToolboxForm9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stepping into this method in the debugger steps over it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub BuildLayout()
        ' Holds components that are not controls, such as ToolTip1, so they can be disposed
        ' together.
        Me._components = New System.ComponentModel.Container()
        ' Every field is constructed here before any property is set or any Controls.Add call
        ' runs. Later steps can then attach a control to a container in any order. GroupBox1, for
        ' instance, is filled with its radio buttons straight away but is itself added to
        ' GroupBox2 only near the end of the method.
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ProcessButton = New System.Windows.Forms.Button()
        Me.CommitButton = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NoteButton = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        ' The TabControl and its five TabPage fields are created next, each page followed by the
        ' LinkLabels it will hold. Together they make the left panel. GroupBox2 and the controls
        ' created around it make the right panel.
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.日期 = New System.Windows.Forms.TabPage()
        Me.转换不规范的日期字符串 = New System.Windows.Forms.LinkLabel()
        Me.计算某日期到月底的天数 = New System.Windows.Forms.LinkLabel()
        Me.计算两个日期相差天数 = New System.Windows.Forms.LinkLabel()
        Me.日期所属季度 = New System.Windows.Forms.LinkLabel()
        Me.字符 = New System.Windows.Forms.TabPage()
        Me.根据固定间隔符统计数量 = New System.Windows.Forms.LinkLabel()
        Me.从文本中逐个挑出数 = New System.Windows.Forms.LinkLabel()
        Me.根据固定间隔符取字符串 = New System.Windows.Forms.LinkLabel()
        Me.查找 = New System.Windows.Forms.TabPage()
        Me.单行转多行 = New System.Windows.Forms.LinkLabel()
        Me.根据名称匹配图片 = New System.Windows.Forms.LinkLabel()
        Me.合并单元格查询 = New System.Windows.Forms.LinkLabel()
        Me.Vloop逆向查找 = New System.Windows.Forms.LinkLabel()
        Me.跨多个工作表查找和条件求和 = New System.Windows.Forms.LinkLabel()
        Me.查找最后一个非空单元格的值 = New System.Windows.Forms.LinkLabel()
        Me.中国式排名 = New System.Windows.Forms.LinkLabel()
        Me.多列转单列 = New System.Windows.Forms.LinkLabel()
        Me.单列转多列 = New System.Windows.Forms.LinkLabel()
        Me.双条件查找 = New System.Windows.Forms.LinkLabel()
        Me.根据简称查全称 = New System.Windows.Forms.LinkLabel()
        Me.提取唯一值 = New System.Windows.Forms.LinkLabel()
        Me.一对多查询 = New System.Windows.Forms.LinkLabel()
        Me.获取唯一值的个数 = New System.Windows.Forms.LinkLabel()
        Me.财税 = New System.Windows.Forms.TabPage()
        Me.银行卡号校验 = New System.Windows.Forms.LinkLabel()
        Me.个人所得税_2019年新版 = New System.Windows.Forms.LinkLabel()
        Me.个人所得税_2018年10至12月版 = New System.Windows.Forms.LinkLabel()
        Me.合并单元格求和 = New System.Windows.Forms.LinkLabel()
        Me.不足15分钟按15分钟计费 = New System.Windows.Forms.LinkLabel()
        Me.有错误值的数据求和 = New System.Windows.Forms.LinkLabel()
        Me.多列数据条件求和 = New System.Windows.Forms.LinkLabel()
        Me.只对可见值求和 = New System.Windows.Forms.LinkLabel()
        Me.小写金额转大写 = New System.Windows.Forms.LinkLabel()
        Me.个人所得税_2018年10月以前版 = New System.Windows.Forms.LinkLabel()
        Me.其他 = New System.Windows.Forms.TabPage()
        Me.生成下拉菜单 = New System.Windows.Forms.LinkLabel()
        Me.获取当前工作表名称 = New System.Windows.Forms.LinkLabel()
        Me.获取当前工作簿名称 = New System.Windows.Forms.LinkLabel()
        Me.身份证号15位升18位 = New System.Windows.Forms.LinkLabel()
        Me.从身份证提取信息 = New System.Windows.Forms.LinkLabel()
        ' GroupBox2 is the right-hand panel. Most of its children were created near the top,
        ' before the tab pages, and one more row of controls follows here. None of them belongs to
        ' it until its Controls.Add calls run further down.
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SubmitButton = New System.Windows.Forms.Button()
        Me.HelpLabel = New System.Windows.Forms.Label()
        Me.Label4x = New System.Windows.Forms.Label()
        ' Passing the container registers the tooltip with _components, so disposing that
        ' container also disposes the tooltip.
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me._components)
        ' Every SuspendLayout here is paired with a ResumeLayout near the end of the method. A new
        ' container needs both calls, or its layout stays suspended.
        Me.GroupBox1.SuspendLayout()
        ' The TabControl and each of its five pages get their own SuspendLayout call. Suspending a
        ' parent does not suspend its children, so every container that receives children in this
        ' method needs its own call.
        Me.TabControl1.SuspendLayout()
        Me.日期.SuspendLayout()
        Me.字符.SuspendLayout()
        Me.查找.SuspendLayout()
        Me.财税.SuspendLayout()
        Me.其他.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        ' The form's own layout is suspended last among the containers and resumed last. No layout
        ' pass therefore runs on the form while GroupBox2 and TabControl1 are added to it.
        Me.SuspendLayout()
        ' Add order sets z-order inside GroupBox1, but here it has no visible effect. The three
        ' radio buttons sit side by side on row y 18, at x 8, 85 and 182, so none of them overlaps
        ' another.
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        ' GroupBox1 is added to GroupBox2, so this location is relative to GroupBox2. Its bottom
        ' edge at 175 + 46 = 221 stays above the action buttons at y 237.
        Me.GroupBox1.Location = New System.Drawing.Point(7, 175)
        ' With fixed Location values, Margin does not move this control. Only layout containers
        ' such as FlowLayoutPanel read it, so it matters only if GroupBox1 is later placed inside
        ' one.
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        ' Control names come from the string table at run time. Any lookup of a control by Name
        ' depends on that resource text.
        Me.GroupBox1.Name = ResourceLoader.StringResources.GetString(2296)
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(289, 46)
        Me.GroupBox1.TabIndex = 0
        ' TabStop False keeps GroupBox1 itself out of the Tab cycle. Keyboard focus goes to its
        ' radio buttons instead, and their TabIndex values 0, 1 and 2 order them within the box.
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ResourceLoader.StringResources.GetString(273700)
        ' RadioButton2 spans x 85 to 156 (85 + 71). The next button starts at 182, so AutoSize can
        ' widen this one by up to 26 pixels for a longer caption before the two touch.
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(85, 18)
        Me.RadioButton2.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioButton2.Name = ResourceLoader.StringResources.GetString(24246)
        Me.RadioButton2.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = ResourceLoader.StringResources.GetString(273718)
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(182, 18)
        Me.RadioButton3.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioButton3.Name = ResourceLoader.StringResources.GetString(27454)
        ' Width 95 from x 182 ends at 277, inside GroupBox1's width of 289. A caption that grows
        ' this button by more than 12 pixels would run past the box's right edge.
        Me.RadioButton3.Size = New System.Drawing.Size(95, 16)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = ResourceLoader.StringResources.GetString(273730)
        Me.RadioButton3.UseVisualStyleBackColor = True
        ' Hidden at start. All three radio buttons share GroupBox1 and are mutually exclusive, so
        ' while this one is hidden the user can only pick RadioButton1 or RadioButton2.
        Me.RadioButton3.Visible = False
        Me.RadioButton1.AutoSize = True
        ' RadioButton1 is the option selected when the form opens. Checking another radio button
        ' in GroupBox1 unchecks this one.
        Me.RadioButton1.Checked = True
        ' RadioButton1 is the leftmost option and spans x 8 to 55 (8 + 47). That leaves 30 pixels
        ' before RadioButton2 at 85, and its TabIndex 0 matches its left-most place.
        Me.RadioButton1.Location = New System.Drawing.Point(8, 18)
        Me.RadioButton1.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioButton1.Name = ResourceLoader.StringResources.GetString(24294)
        Me.RadioButton1.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = ResourceLoader.StringResources.GetString(273746)
        Me.RadioButton1.UseVisualStyleBackColor = True
        ' With AutoSize True, the Size below is only a starting value. The label resizes itself to
        ' its Text and Font at run time, and the same holds for every AutoSize control in this
        ' method.
        Me.Label1.AutoSize = True
        ' Each row's label sits a few pixels below the top of its text box so that the two texts
        ' line up. Label1 is at y 57 against TextBox1 at 54, Label2 at 86 against 81, Label3 at
        ' 112 against 107, and Label4 at 136 against 131.
        Me.Label1.Location = New System.Drawing.Point(11, 57)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = ResourceLoader.StringResources.GetString(2524)
        Me.Label1.Size = New System.Drawing.Size(89, 12)
        ' A Label never takes focus. If its text holds an access key, its TabIndex decides which
        ' control receives focus when that key is pressed: the next one in tab order, here
        ' TextBox1 with 3.
        Me.Label1.TabIndex = 1
        Me.Label1.Text = ResourceLoader.StringResources.GetString(273754)
        ' Each small button sits at x 268 with width 20, ending at 288. That is inside GroupBox2's
        ' width of 301.
        Me.Button1.Location = New System.Drawing.Point(268, 52)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        ' The button's Name reads its own resource id, while its caption reads 7040 like the other
        ' small buttons. Name and Text are independent here, unlike the links on the tab pages.
        Me.Button1.Name = ResourceLoader.StringResources.GetString(2752)
        Me.Button1.Size = New System.Drawing.Size(20, 22)
        Me.Button1.TabIndex = 4
        ' Resource 7040 is the caption of all four small buttons. Button1, Button2 and Button3
        ' also share tooltip 273772, while Button4 has its own.
        Me.Button1.Text = ResourceLoader.StringResources.GetString(7040)
        ' SetToolTip stores the text inside ToolTip1, keyed by the control, rather than on
        ' Button1. A second call for the same control replaces the text.
        Me.ToolTip1.SetToolTip(Me.Button1, ResourceLoader.StringResources.GetString(273772))
        Me.Button1.UseVisualStyleBackColor = True
        ' 224 in each channel is a light grey that marks the field as read-only. TextBox2,
        ' TextBox3 and TextBox4 use the same colour so all rows look alike.
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ' TextBox1 runs from x 140 to 255 (140 + 115), leaving 13 pixels before Button1 at 268.
        ' TextBox2 and TextBox3 use the same x and width, so TextBox1, TextBox2, TextBox3 and
        ' TextBox4 all end at 255.
        Me.TextBox1.Location = New System.Drawing.Point(140, 54)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox1.Name = ResourceLoader.StringResources.GetString(17340)
        ' ReadOnly stops the user from typing into the box but still lets them select and copy its
        ' text, and code can keep setting Text. The explicit BackColor above overrides the colour
        ' a ReadOnly box would otherwise get.
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(115, 21)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        ' The four action buttons share y 237, width 62 and height 29. Left to right they are
        ' ProcessButton, NoteButton, SubmitButton and CommitButton, at x 8, 81, 151 and 226.
        Me.ProcessButton.Location = New System.Drawing.Point(8, 237)
        Me.ProcessButton.Margin = New System.Windows.Forms.Padding(2)
        ' ProcessButton's Name and Text read different resource ids, 273786 and 2770. Changing its
        ' caption therefore leaves its Name alone.
        Me.ProcessButton.Name = ResourceLoader.StringResources.GetString(273786)
        Me.ProcessButton.Size = New System.Drawing.Size(62, 29)
        ' Tab order follows TabIndex, not position: ProcessButton 6, CommitButton 7, NoteButton
        ' 11, SubmitButton 17.
        Me.ProcessButton.TabIndex = 6
        Me.ProcessButton.Text = ResourceLoader.StringResources.GetString(2770)
        ' ProcessButton's tooltip id 273794 is its own. No other control in this method reads that
        ' id.
        Me.ToolTip1.SetToolTip(Me.ProcessButton, ResourceLoader.StringResources.GetString(273794))
        Me.ProcessButton.UseVisualStyleBackColor = True
        ' On a modal form, clicking this button closes the form with DialogResult.Cancel without
        ' any Click handler calling Close.
        Me.CommitButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        ' CommitButton ends at x 288 (226 + 62), the same right edge as the small buttons at 268 +
        ' 20. The action row and the button column therefore line up on the right.
        Me.CommitButton.Location = New System.Drawing.Point(226, 237)
        Me.CommitButton.Margin = New System.Windows.Forms.Padding(2)
        Me.CommitButton.Name = ResourceLoader.StringResources.GetString(273814)
        Me.CommitButton.Size = New System.Drawing.Size(62, 29)
        Me.CommitButton.TabIndex = 7
        Me.CommitButton.Text = ResourceLoader.StringResources.GetString(16674)
        Me.ToolTip1.SetToolTip(Me.CommitButton, ResourceLoader.StringResources.GetString(273822))
        Me.CommitButton.UseVisualStyleBackColor = True
        ' Button2 starts the second row at y 81, 29 pixels below Button1 at 52. The rows below
        ' follow at y 107 and 131.
        Me.Button2.Location = New System.Drawing.Point(268, 81)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.Button2.Name = ResourceLoader.StringResources.GetString(2786)
        Me.Button2.Size = New System.Drawing.Size(20, 22)
        ' Each row takes TabIndex values in label, text box, button order. Row two uses 8, 9 and
        ' 10, row one uses 1, 3 and 4, and row four uses 12, 13 and 14.
        Me.Button2.TabIndex = 10
        Me.Button2.Text = ResourceLoader.StringResources.GetString(7040)
        Me.ToolTip1.SetToolTip(Me.Button2, ResourceLoader.StringResources.GetString(273772))
        Me.Button2.UseVisualStyleBackColor = True
        ' Row two (Label2, TextBox2, Button2) starts hidden. Showing it means setting Visible on
        ' all three controls.
        Me.Button2.Visible = False
        Me.TextBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextBox2.Location = New System.Drawing.Point(140, 81)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox2.Name = ResourceLoader.StringResources.GetString(16876)
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(115, 21)
        Me.TextBox2.TabIndex = 9
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        ' TextBox2 is hidden together with Button2 and Label2. Because every control here has a
        ' fixed Location, nothing closes the empty band at y 81 while they stay hidden.
        Me.TextBox2.Visible = False
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 86)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        ' Label2 reads the same resource 273754 as Label1 and Label3, so these three rows share
        ' one caption, while Label4 has text of its own.
        Me.Label2.Name = ResourceLoader.StringResources.GetString(2496)
        Me.Label2.Size = New System.Drawing.Size(89, 12)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = ResourceLoader.StringResources.GetString(273754)
        Me.Label2.Visible = False
        ' NoteButton is second from the left. The gaps between the four action buttons differ: 11
        ' pixels (70 to 81), 8 (143 to 151) and 13 (213 to 226).
        Me.NoteButton.Location = New System.Drawing.Point(81, 237)
        Me.NoteButton.Margin = New System.Windows.Forms.Padding(2)
        Me.NoteButton.Name = ResourceLoader.StringResources.GetString(273842)
        Me.NoteButton.Size = New System.Drawing.Size(62, 29)
        Me.NoteButton.TabIndex = 11
        Me.NoteButton.Text = ResourceLoader.StringResources.GetString(2804)
        Me.ToolTip1.SetToolTip(Me.NoteButton, ResourceLoader.StringResources.GetString(273850))
        Me.NoteButton.UseVisualStyleBackColor = True
        ' Button4 is 23 pixels tall, one more than Button1, Button2 and Button3. It spans y 131 to
        ' 154, against TextBox4's 131 to 152.
        Me.Button4.Location = New System.Drawing.Point(268, 131)
        Me.Button4.Margin = New System.Windows.Forms.Padding(2)
        Me.Button4.Name = ResourceLoader.StringResources.GetString(6742)
        Me.Button4.Size = New System.Drawing.Size(20, 23)
        Me.Button4.TabIndex = 14
        Me.Button4.Text = ResourceLoader.StringResources.GetString(7040)
        Me.ToolTip1.SetToolTip(Me.Button4, ResourceLoader.StringResources.GetString(273880))
        Me.Button4.UseVisualStyleBackColor = True
        Me.TextBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ' Label4 is wider than Label1 (113 against 89), so TextBox4 starts further right at x 160.
        ' Its width is cut to 95 to keep the same right edge as TextBox1: 160 + 95 = 255 = 140 +
        ' 115.
        Me.TextBox4.Location = New System.Drawing.Point(160, 131)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox4.Name = ResourceLoader.StringResources.GetString(163212)
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(95, 21)
        Me.TextBox4.TabIndex = 13
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label4.AutoSize = True
        ' Row four sets no Visible flag, so it shows when the form opens, alongside row one. Only
        ' rows two and three start hidden.
        Me.Label4.Location = New System.Drawing.Point(11, 136)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = ResourceLoader.StringResources.GetString(2698)
        Me.Label4.Size = New System.Drawing.Size(113, 12)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = ResourceLoader.StringResources.GetString(273908)
        ' Tabs appear in the order they are added here, not by their TabIndex. 日期 comes first even
        ' though 字符 has TabIndex 0.
        Me.TabControl1.Controls.Add(Me.日期)
        Me.TabControl1.Controls.Add(Me.字符)
        Me.TabControl1.Controls.Add(Me.查找)
        Me.TabControl1.Controls.Add(Me.财税)
        Me.TabControl1.Controls.Add(Me.其他)
        ' The hand cursor here covers the tab headers. Because Cursor is ambient, any page that
        ' sets no cursor of its own shows it too, and the links also set Hand explicitly.
        Me.TabControl1.Cursor = System.Windows.Forms.Cursors.Hand
        ' With SizeMode Fixed, every tab header is exactly 50 pixels wide whatever its caption.
        ' The five tabs take 250 of the control's 256 pixels, so a sixth tab or a longer caption
        ' gets no extra room.
        Me.TabControl1.ItemSize = New System.Drawing.Size(50, 21)
        ' TabControl1 spans y 2 to 277 (2 + 275) and GroupBox2 spans y 3 to 277 (3 + 274), so both
        ' panels end on the same bottom line.
        Me.TabControl1.Location = New System.Drawing.Point(3, 2)
        Me.TabControl1.Name = ResourceLoader.StringResources.GetString(7320)
        ' Index 0 is the first page added above, 日期, so the form opens on that tab.
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(256, 275)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        ' TabIndex 15 here and GroupBox2's 16 put the tab strip before the right panel in the
        ' form's keyboard order.
        Me.TabControl1.TabIndex = 15
        Me.日期.Controls.Add(Me.转换不规范的日期字符串)
        Me.日期.Controls.Add(Me.计算某日期到月底的天数)
        Me.日期.Controls.Add(Me.计算两个日期相差天数)
        Me.日期.Controls.Add(Me.日期所属季度)
        ' The TabControl positions its own pages. The page size of 248 x 246 is the control's 256
        ' x 275 less the borders and the 21-pixel header row.
        Me.日期.Location = New System.Drawing.Point(4, 25)
        Me.日期.Name = ResourceLoader.StringResources.GetString(88356)
        ' Padding 3 only shifts docked children. Every link here uses an absolute Location, so the
        ' padding does not move them, and the 查找, 财税 and 其他 pages leave it out with the same
        ' result.
        Me.日期.Padding = New System.Windows.Forms.Padding(3)
        Me.日期.Size = New System.Drawing.Size(248, 246)
        Me.日期.TabIndex = 1
        Me.日期.Text = ResourceLoader.StringResources.GetString(88356)
        ' UseVisualStyleBackColor lets the page paint the themed tab background when visual styles
        ' are enabled, instead of a flat BackColor. Each of the five pages sets it.
        Me.日期.UseVisualStyleBackColor = True
        Me.转换不规范的日期字符串.AutoSize = True
        Me.转换不规范的日期字符串.Cursor = System.Windows.Forms.Cursors.Hand
        Me.转换不规范的日期字符串.Location = New System.Drawing.Point(6, 91)
        ' For this link, as for every link in the tabs, Name and Text read the same resource id.
        ' Editing that string renames the control as well as its caption.
        Me.转换不规范的日期字符串.Name = ResourceLoader.StringResources.GetString(273930)
        Me.转换不规范的日期字符串.Size = New System.Drawing.Size(137, 12)
        Me.转换不规范的日期字符串.TabIndex = 5
        ' TabStop True lets Tab reach the link, so it can be focused and activated from the
        ' keyboard as well as with the mouse. Each link in the five pages sets it.
        Me.转换不规范的日期字符串.TabStop = True
        Me.转换不规范的日期字符串.Text = ResourceLoader.StringResources.GetString(273930)
        ' Some links get a separate tooltip string; others reuse their caption id as the tooltip.
        Me.ToolTip1.SetToolTip(Me.转换不规范的日期字符串, ResourceLoader.StringResources.GetString(273956))
        Me.计算某日期到月底的天数.AutoSize = True
        Me.计算某日期到月底的天数.Cursor = System.Windows.Forms.Cursors.Hand
        ' The four links on 日期 sit at y 13, 36, 62 and 91, with gaps of 23, 26 and 29 pixels. Rows
        ' are not on a fixed pitch, so a new link needs a y chosen by hand.
        Me.计算某日期到月底的天数.Location = New System.Drawing.Point(6, 62)
        Me.计算某日期到月底的天数.Name = ResourceLoader.StringResources.GetString(274078)
        Me.计算某日期到月底的天数.Size = New System.Drawing.Size(137, 12)
        Me.计算某日期到月底的天数.TabIndex = 4
        Me.计算某日期到月底的天数.TabStop = True
        Me.计算某日期到月底的天数.Text = ResourceLoader.StringResources.GetString(274078)
        Me.ToolTip1.SetToolTip(Me.计算某日期到月底的天数, ResourceLoader.StringResources.GetString(274078))
        Me.计算两个日期相差天数.AutoSize = True
        Me.计算两个日期相差天数.Cursor = System.Windows.Forms.Cursors.Hand
        Me.计算两个日期相差天数.Location = New System.Drawing.Point(6, 36)
        Me.计算两个日期相差天数.Name = ResourceLoader.StringResources.GetString(274104)
        Me.计算两个日期相差天数.Size = New System.Drawing.Size(125, 12)
        Me.计算两个日期相差天数.TabIndex = 3
        Me.计算两个日期相差天数.TabStop = True
        Me.计算两个日期相差天数.Text = ResourceLoader.StringResources.GetString(274104)
        Me.ToolTip1.SetToolTip(Me.计算两个日期相差天数, ResourceLoader.StringResources.GetString(274104))
        Me.日期所属季度.AutoSize = True
        Me.日期所属季度.Cursor = System.Windows.Forms.Cursors.Hand
        ' Screen order comes from Location, not from Controls.Add order. This link is added last
        ' but sits on top at y 13, and TabIndex 2 to 5 follows the top-down order.
        Me.日期所属季度.Location = New System.Drawing.Point(6, 13)
        Me.日期所属季度.Name = ResourceLoader.StringResources.GetString(274128)
        Me.日期所属季度.Size = New System.Drawing.Size(77, 12)
        Me.日期所属季度.TabIndex = 2
        Me.日期所属季度.TabStop = True
        Me.日期所属季度.Text = ResourceLoader.StringResources.GetString(274128)
        Me.ToolTip1.SetToolTip(Me.日期所属季度, ResourceLoader.StringResources.GetString(274128))
        ' The 字符 page holds three links in one column, at y 17, 51 and 91.
        Me.字符.Controls.Add(Me.根据固定间隔符统计数量)
        Me.字符.Controls.Add(Me.从文本中逐个挑出数)
        Me.字符.Controls.Add(Me.根据固定间隔符取字符串)
        Me.字符.Location = New System.Drawing.Point(4, 25)
        Me.字符.Name = ResourceLoader.StringResources.GetString(274144)
        Me.字符.Padding = New System.Windows.Forms.Padding(3)
        Me.字符.Size = New System.Drawing.Size(248, 246)
        Me.字符.TabIndex = 0
        Me.字符.Text = ResourceLoader.StringResources.GetString(274144)
        Me.字符.UseVisualStyleBackColor = True
        Me.根据固定间隔符统计数量.AutoSize = True
        Me.根据固定间隔符统计数量.Cursor = System.Windows.Forms.Cursors.Hand
        Me.根据固定间隔符统计数量.Location = New System.Drawing.Point(6, 51)
        Me.根据固定间隔符统计数量.Name = ResourceLoader.StringResources.GetString(274152)
        Me.根据固定间隔符统计数量.Size = New System.Drawing.Size(137, 12)
        Me.根据固定间隔符统计数量.TabIndex = 8
        Me.根据固定间隔符统计数量.TabStop = True
        Me.根据固定间隔符统计数量.Text = ResourceLoader.StringResources.GetString(274152)
        Me.ToolTip1.SetToolTip(Me.根据固定间隔符统计数量, ResourceLoader.StringResources.GetString(274152))
        Me.从文本中逐个挑出数.AutoSize = True
        Me.从文本中逐个挑出数.Cursor = System.Windows.Forms.Cursors.Hand
        ' 从文本中逐个挑出数 at y 91 is the lowest link on 字符 and ends at 103 (91 + 12). More than half of
        ' the 246-pixel page stays empty below it.
        Me.从文本中逐个挑出数.Location = New System.Drawing.Point(6, 91)
        Me.从文本中逐个挑出数.Name = ResourceLoader.StringResources.GetString(274178)
        Me.从文本中逐个挑出数.Size = New System.Drawing.Size(113, 12)
        Me.从文本中逐个挑出数.TabIndex = 7
        Me.从文本中逐个挑出数.TabStop = True
        Me.从文本中逐个挑出数.Text = ResourceLoader.StringResources.GetString(274178)
        Me.ToolTip1.SetToolTip(Me.从文本中逐个挑出数, ResourceLoader.StringResources.GetString(274200))
        Me.根据固定间隔符取字符串.AutoSize = True
        Me.根据固定间隔符取字符串.Cursor = System.Windows.Forms.Cursors.Hand
        Me.根据固定间隔符取字符串.Location = New System.Drawing.Point(5, 17)
        Me.根据固定间隔符取字符串.Name = ResourceLoader.StringResources.GetString(274304)
        Me.根据固定间隔符取字符串.Size = New System.Drawing.Size(137, 12)
        ' Keyboard order on this page does not follow the screen. TabIndex 5 is the top link at y
        ' 17, 7 is the bottom link at y 91 and 8 is the middle link at y 51, so Tab goes top,
        ' bottom, then middle.
        Me.根据固定间隔符取字符串.TabIndex = 5
        Me.根据固定间隔符取字符串.TabStop = True
        Me.根据固定间隔符取字符串.Text = ResourceLoader.StringResources.GetString(274304)
        Me.ToolTip1.SetToolTip(Me.根据固定间隔符取字符串, ResourceLoader.StringResources.GetString(274304))
        ' 查找 holds 14 links in two columns. The Add order here runs opposite to TabIndex, from
        ' 单行转多行 with 19 down to 获取唯一值的个数 with 6.
        Me.查找.Controls.Add(Me.单行转多行)
        Me.查找.Controls.Add(Me.根据名称匹配图片)
        Me.查找.Controls.Add(Me.合并单元格查询)
        Me.查找.Controls.Add(Me.Vloop逆向查找)
        Me.查找.Controls.Add(Me.跨多个工作表查找和条件求和)
        Me.查找.Controls.Add(Me.查找最后一个非空单元格的值)
        Me.查找.Controls.Add(Me.中国式排名)
        Me.查找.Controls.Add(Me.多列转单列)
        Me.查找.Controls.Add(Me.单列转多列)
        Me.查找.Controls.Add(Me.双条件查找)
        Me.查找.Controls.Add(Me.根据简称查全称)
        Me.查找.Controls.Add(Me.提取唯一值)
        Me.查找.Controls.Add(Me.一对多查询)
        Me.查找.Controls.Add(Me.获取唯一值的个数)
        Me.查找.Location = New System.Drawing.Point(4, 25)
        Me.查找.Name = ResourceLoader.StringResources.GetString(274330)
        Me.查找.Size = New System.Drawing.Size(248, 246)
        Me.查找.TabIndex = 2
        Me.查找.Text = ResourceLoader.StringResources.GetString(274330)
        Me.查找.UseVisualStyleBackColor = True
        Me.单行转多行.AutoSize = True
        Me.单行转多行.Cursor = System.Windows.Forms.Cursors.Hand
        ' Links on this tab are laid out in two columns, at x about 5 and x about 100. A new entry
        ' must avoid rows already used in the other column, as at y 193 where both columns are
        ' filled.
        Me.单行转多行.Location = New System.Drawing.Point(100, 95)
        Me.单行转多行.Name = ResourceLoader.StringResources.GetString(274338)
        Me.单行转多行.Size = New System.Drawing.Size(65, 12)
        ' Tab on this page follows TabIndex 6 to 19, not position. Focus moves through 获取唯一值的个数,
        ' 一对多查询, 提取唯一值, 根据简称查全称, 双条件查找 and on, switching columns as it goes.
        Me.单行转多行.TabIndex = 19
        Me.单行转多行.TabStop = True
        Me.单行转多行.Text = ResourceLoader.StringResources.GetString(274338)
        Me.ToolTip1.SetToolTip(Me.单行转多行, ResourceLoader.StringResources.GetString(274338))
        Me.根据名称匹配图片.AutoSize = True
        Me.根据名称匹配图片.Cursor = System.Windows.Forms.Cursors.Hand
        ' At y 229 with height 12 this link ends at 241, inside the page height of 246. The page
        ' does not set AutoScroll, so anything placed lower is cut off.
        Me.根据名称匹配图片.Location = New System.Drawing.Point(5, 229)
        Me.根据名称匹配图片.Name = ResourceLoader.StringResources.GetString(274352)
        Me.根据名称匹配图片.Size = New System.Drawing.Size(101, 12)
        Me.根据名称匹配图片.TabIndex = 18
        Me.根据名称匹配图片.TabStop = True
        Me.根据名称匹配图片.Text = ResourceLoader.StringResources.GetString(274352)
        Me.ToolTip1.SetToolTip(Me.根据名称匹配图片, ResourceLoader.StringResources.GetString(274372))
        Me.合并单元格查询.AutoSize = True
        Me.合并单元格查询.Cursor = System.Windows.Forms.Cursors.Hand
        ' 合并单元格查询 shares y 193 with Vloop逆向查找, which ends at x 88 (5 + 83). Starting at 100 leaves
        ' a 12-pixel gap between them.
        Me.合并单元格查询.Location = New System.Drawing.Point(100, 193)
        Me.合并单元格查询.Name = ResourceLoader.StringResources.GetString(274470)
        Me.合并单元格查询.Size = New System.Drawing.Size(89, 12)
        Me.合并单元格查询.TabIndex = 17
        Me.合并单元格查询.TabStop = True
        Me.合并单元格查询.Text = ResourceLoader.StringResources.GetString(274470)
        Me.ToolTip1.SetToolTip(Me.合并单元格查询, ResourceLoader.StringResources.GetString(274488))
        Me.Vloop逆向查找.AutoSize = True
        Me.Vloop逆向查找.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Vloop逆向查找.Location = New System.Drawing.Point(5, 193)
        Me.Vloop逆向查找.Name = ResourceLoader.StringResources.GetString(274524)
        Me.Vloop逆向查找.Size = New System.Drawing.Size(83, 12)
        Me.Vloop逆向查找.TabIndex = 16
        Me.Vloop逆向查找.TabStop = True
        Me.Vloop逆向查找.Text = ResourceLoader.StringResources.GetString(274524)
        Me.ToolTip1.SetToolTip(Me.Vloop逆向查找, ResourceLoader.StringResources.GetString(274546))
        Me.跨多个工作表查找和条件求和.AutoSize = True
        Me.跨多个工作表查找和条件求和.Cursor = System.Windows.Forms.Cursors.Hand
        ' At width 161 this link spans x 5 to 166, past the right column at 100. No right-column
        ' link sits at y 167 for that reason, and the same holds at y 143 for 查找最后一个非空单元格的值, which
        ' is also 161 wide.
        Me.跨多个工作表查找和条件求和.Location = New System.Drawing.Point(5, 167)
        Me.跨多个工作表查找和条件求和.Name = ResourceLoader.StringResources.GetString(274660)
        Me.跨多个工作表查找和条件求和.Size = New System.Drawing.Size(161, 12)
        Me.跨多个工作表查找和条件求和.TabIndex = 15
        Me.跨多个工作表查找和条件求和.TabStop = True
        Me.跨多个工作表查找和条件求和.Text = ResourceLoader.StringResources.GetString(274660)
        Me.ToolTip1.SetToolTip(Me.跨多个工作表查找和条件求和, ResourceLoader.StringResources.GetString(274690))
        Me.查找最后一个非空单元格的值.AutoSize = True
        Me.查找最后一个非空单元格的值.Cursor = System.Windows.Forms.Cursors.Hand
        Me.查找最后一个非空单元格的值.Location = New System.Drawing.Point(5, 143)
        Me.查找最后一个非空单元格的值.Name = ResourceLoader.StringResources.GetString(274772)
        Me.查找最后一个非空单元格的值.Size = New System.Drawing.Size(161, 12)
        Me.查找最后一个非空单元格的值.TabIndex = 14
        Me.查找最后一个非空单元格的值.TabStop = True
        Me.查找最后一个非空单元格的值.Text = ResourceLoader.StringResources.GetString(274772)
        Me.ToolTip1.SetToolTip(Me.查找最后一个非空单元格的值, ResourceLoader.StringResources.GetString(274802))
        Me.中国式排名.AutoSize = True
        Me.中国式排名.Cursor = System.Windows.Forms.Cursors.Hand
        ' 中国式排名 starts at x 101, one pixel right of the other right-column links. It sits beside
        ' 根据简称查全称 at y 117, which ends at x 94 (5 + 89).
        Me.中国式排名.Location = New System.Drawing.Point(101, 117)
        Me.中国式排名.Name = ResourceLoader.StringResources.GetString(274910)
        Me.中国式排名.Size = New System.Drawing.Size(65, 12)
        Me.中国式排名.TabIndex = 13
        Me.中国式排名.TabStop = True
        Me.中国式排名.Text = ResourceLoader.StringResources.GetString(274910)
        Me.ToolTip1.SetToolTip(Me.中国式排名, ResourceLoader.StringResources.GetString(274924))
        Me.多列转单列.AutoSize = True
        Me.多列转单列.Cursor = System.Windows.Forms.Cursors.Hand
        Me.多列转单列.Location = New System.Drawing.Point(5, 72)
        Me.多列转单列.Name = ResourceLoader.StringResources.GetString(274960)
        Me.多列转单列.Size = New System.Drawing.Size(65, 12)
        Me.多列转单列.TabIndex = 12
        Me.多列转单列.TabStop = True
        Me.多列转单列.Text = ResourceLoader.StringResources.GetString(274960)
        Me.ToolTip1.SetToolTip(Me.多列转单列, ResourceLoader.StringResources.GetString(274960))
        Me.单列转多列.AutoSize = True
        Me.单列转多列.Cursor = System.Windows.Forms.Cursors.Hand
        ' 单列转多列 at y 96 pairs with 单行转多行 at y 95 in the right column. The two rows differ by one
        ' pixel.
        Me.单列转多列.Location = New System.Drawing.Point(5, 96)
        Me.单列转多列.Name = ResourceLoader.StringResources.GetString(274974)
        Me.单列转多列.Size = New System.Drawing.Size(65, 12)
        Me.单列转多列.TabIndex = 11
        Me.单列转多列.TabStop = True
        Me.单列转多列.Text = ResourceLoader.StringResources.GetString(274974)
        Me.ToolTip1.SetToolTip(Me.单列转多列, ResourceLoader.StringResources.GetString(274974))
        Me.双条件查找.AutoSize = True
        Me.双条件查找.Cursor = System.Windows.Forms.Cursors.Hand
        ' 双条件查找 at x 100 sits beside 一对多查询 on row y 42. That link ends at x 70 (5 + 65), so there
        ' is a 30-pixel gap.
        Me.双条件查找.Location = New System.Drawing.Point(100, 42)
        Me.双条件查找.Name = ResourceLoader.StringResources.GetString(274988)
        Me.双条件查找.Size = New System.Drawing.Size(65, 12)
        Me.双条件查找.TabIndex = 10
        Me.双条件查找.TabStop = True
        Me.双条件查找.Text = ResourceLoader.StringResources.GetString(274988)
        Me.ToolTip1.SetToolTip(Me.双条件查找, ResourceLoader.StringResources.GetString(275002))
        Me.根据简称查全称.AutoSize = True
        Me.根据简称查全称.Cursor = System.Windows.Forms.Cursors.Hand
        Me.根据简称查全称.Location = New System.Drawing.Point(5, 117)
        Me.根据简称查全称.Name = ResourceLoader.StringResources.GetString(275040)
        Me.根据简称查全称.Size = New System.Drawing.Size(89, 12)
        Me.根据简称查全称.TabIndex = 9
        Me.根据简称查全称.TabStop = True
        Me.根据简称查全称.Text = ResourceLoader.StringResources.GetString(275040)
        Me.ToolTip1.SetToolTip(Me.根据简称查全称, ResourceLoader.StringResources.GetString(275040))
        Me.提取唯一值.AutoSize = True
        Me.提取唯一值.Cursor = System.Windows.Forms.Cursors.Hand
        ' 提取唯一值 starts at x 122 instead of 100. 获取唯一值的个数 on the same row y 14 is 101 wide and ends
        ' at x 106, so at 100 the two would overlap.
        Me.提取唯一值.Location = New System.Drawing.Point(122, 14)
        Me.提取唯一值.Name = ResourceLoader.StringResources.GetString(275058)
        Me.提取唯一值.Size = New System.Drawing.Size(65, 12)
        Me.提取唯一值.TabIndex = 8
        Me.提取唯一值.TabStop = True
        Me.提取唯一值.Text = ResourceLoader.StringResources.GetString(275058)
        Me.ToolTip1.SetToolTip(Me.提取唯一值, ResourceLoader.StringResources.GetString(275072))
        Me.一对多查询.AutoSize = True
        Me.一对多查询.Cursor = System.Windows.Forms.Cursors.Hand
        Me.一对多查询.Location = New System.Drawing.Point(5, 42)
        Me.一对多查询.Name = ResourceLoader.StringResources.GetString(275100)
        Me.一对多查询.Size = New System.Drawing.Size(65, 12)
        Me.一对多查询.TabIndex = 7
        Me.一对多查询.TabStop = True
        Me.一对多查询.Text = ResourceLoader.StringResources.GetString(275100)
        Me.ToolTip1.SetToolTip(Me.一对多查询, ResourceLoader.StringResources.GetString(275114))
        Me.获取唯一值的个数.AutoSize = True
        Me.获取唯一值的个数.Cursor = System.Windows.Forms.Cursors.Hand
        Me.获取唯一值的个数.Location = New System.Drawing.Point(5, 14)
        Me.获取唯一值的个数.Name = ResourceLoader.StringResources.GetString(275150)
        Me.获取唯一值的个数.Size = New System.Drawing.Size(101, 12)
        Me.获取唯一值的个数.TabIndex = 6
        Me.获取唯一值的个数.TabStop = True
        Me.获取唯一值的个数.Text = ResourceLoader.StringResources.GetString(275150)
        Me.ToolTip1.SetToolTip(Me.获取唯一值的个数, ResourceLoader.StringResources.GetString(275150))
        ' 财税 holds ten links in one column. From top to bottom their y values are 7, 30, 52, 76,
        ' 101, 126, 153, 178, 206 and 228.
        Me.财税.Controls.Add(Me.银行卡号校验)
        Me.财税.Controls.Add(Me.个人所得税_2019年新版)
        Me.财税.Controls.Add(Me.个人所得税_2018年10至12月版)
        Me.财税.Controls.Add(Me.合并单元格求和)
        Me.财税.Controls.Add(Me.不足15分钟按15分钟计费)
        Me.财税.Controls.Add(Me.有错误值的数据求和)
        Me.财税.Controls.Add(Me.多列数据条件求和)
        Me.财税.Controls.Add(Me.只对可见值求和)
        Me.财税.Controls.Add(Me.小写金额转大写)
        Me.财税.Controls.Add(Me.个人所得税_2018年10月以前版)
        Me.财税.Location = New System.Drawing.Point(4, 25)
        Me.财税.Name = ResourceLoader.StringResources.GetString(275170)
        Me.财税.Size = New System.Drawing.Size(248, 246)
        Me.财税.TabIndex = 3
        Me.财税.Text = ResourceLoader.StringResources.GetString(275170)
        Me.财税.UseVisualStyleBackColor = True
        Me.银行卡号校验.AutoSize = True
        Me.银行卡号校验.Cursor = System.Windows.Forms.Cursors.Hand
        Me.银行卡号校验.Location = New System.Drawing.Point(7, 76)
        Me.银行卡号校验.Name = ResourceLoader.StringResources.GetString(95000)
        Me.银行卡号校验.Size = New System.Drawing.Size(77, 12)
        ' TabIndex on this page runs 1, 1, 7, 8, 9, 10, 18, 19, 20, 21. Tab visits the two links
        ' with 1 (at y 101 and y 52), then y 126, 153, 178, 206 and 228, and then returns to y 30,
        ' 7 and finally 76.
        Me.银行卡号校验.TabIndex = 21
        Me.银行卡号校验.TabStop = True
        Me.银行卡号校验.Text = ResourceLoader.StringResources.GetString(95000)
        Me.ToolTip1.SetToolTip(Me.银行卡号校验, ResourceLoader.StringResources.GetString(275178))
        Me.个人所得税_2019年新版.AutoSize = True
        Me.个人所得税_2019年新版.Cursor = System.Windows.Forms.Cursors.Hand
        Me.个人所得税_2019年新版.Location = New System.Drawing.Point(7, 7)
        Me.个人所得税_2019年新版.Name = ResourceLoader.StringResources.GetString(275438)
        Me.个人所得税_2019年新版.Size = New System.Drawing.Size(131, 12)
        Me.个人所得税_2019年新版.TabIndex = 20
        Me.个人所得税_2019年新版.TabStop = True
        Me.个人所得税_2019年新版.Text = ResourceLoader.StringResources.GetString(275438)
        ' The three income-tax links all show the same tooltip, 275468.
        Me.ToolTip1.SetToolTip(Me.个人所得税_2019年新版, ResourceLoader.StringResources.GetString(275468))
        Me.个人所得税_2018年10至12月版.AutoSize = True
        Me.个人所得税_2018年10至12月版.Cursor = System.Windows.Forms.Cursors.Hand
        Me.个人所得税_2018年10至12月版.Location = New System.Drawing.Point(5, 30)
        Me.个人所得税_2018年10至12月版.Name = ResourceLoader.StringResources.GetString(275608)
        ' At width 167 this is the widest link on the page, spanning x 5 to 172 of the 248-pixel
        ' page. AutoSize still has room to grow it for a longer caption.
        Me.个人所得税_2018年10至12月版.Size = New System.Drawing.Size(167, 12)
        Me.个人所得税_2018年10至12月版.TabIndex = 19
        Me.个人所得税_2018年10至12月版.TabStop = True
        Me.个人所得税_2018年10至12月版.Text = ResourceLoader.StringResources.GetString(275608)
        Me.ToolTip1.SetToolTip(Me.个人所得税_2018年10至12月版, ResourceLoader.StringResources.GetString(275468))
        Me.合并单元格求和.AutoSize = True
        Me.合并单元格求和.Cursor = System.Windows.Forms.Cursors.Hand
        ' At y 228 this is the lowest row on the tab; 228 + 12 = 240 fits in the 246-pixel page.
        Me.合并单元格求和.Location = New System.Drawing.Point(5, 228)
        Me.合并单元格求和.Name = ResourceLoader.StringResources.GetString(275648)
        Me.合并单元格求和.Size = New System.Drawing.Size(89, 12)
        Me.合并单元格求和.TabIndex = 18
        Me.合并单元格求和.TabStop = True
        Me.合并单元格求和.Text = ResourceLoader.StringResources.GetString(275648)
        Me.ToolTip1.SetToolTip(Me.合并单元格求和, ResourceLoader.StringResources.GetString(275666))
        Me.不足15分钟按15分钟计费.AutoSize = True
        Me.不足15分钟按15分钟计费.Cursor = System.Windows.Forms.Cursors.Hand
        ' 不足15分钟按15分钟计费 at y 206 ends at 218 (206 + 12), ten pixels above 合并单元格求和 at 228.
        Me.不足15分钟按15分钟计费.Location = New System.Drawing.Point(5, 206)
        Me.不足15分钟按15分钟计费.Name = ResourceLoader.StringResources.GetString(275732)
        Me.不足15分钟按15分钟计费.Size = New System.Drawing.Size(137, 12)
        Me.不足15分钟按15分钟计费.TabIndex = 10
        Me.不足15分钟按15分钟计费.TabStop = True
        Me.不足15分钟按15分钟计费.Text = ResourceLoader.StringResources.GetString(275732)
        Me.ToolTip1.SetToolTip(Me.不足15分钟按15分钟计费, ResourceLoader.StringResources.GetString(275762))
        Me.有错误值的数据求和.AutoSize = True
        Me.有错误值的数据求和.Cursor = System.Windows.Forms.Cursors.Hand
        Me.有错误值的数据求和.Location = New System.Drawing.Point(5, 178)
        Me.有错误值的数据求和.Name = ResourceLoader.StringResources.GetString(275866)
        Me.有错误值的数据求和.Size = New System.Drawing.Size(113, 12)
        Me.有错误值的数据求和.TabIndex = 9
        Me.有错误值的数据求和.TabStop = True
        Me.有错误值的数据求和.Text = ResourceLoader.StringResources.GetString(275866)
        Me.ToolTip1.SetToolTip(Me.有错误值的数据求和, ResourceLoader.StringResources.GetString(275888))
        Me.多列数据条件求和.AutoSize = True
        Me.多列数据条件求和.Cursor = System.Windows.Forms.Cursors.Hand
        Me.多列数据条件求和.Location = New System.Drawing.Point(5, 153)
        Me.多列数据条件求和.Name = ResourceLoader.StringResources.GetString(275970)
        Me.多列数据条件求和.Size = New System.Drawing.Size(101, 12)
        Me.多列数据条件求和.TabIndex = 8
        Me.多列数据条件求和.TabStop = True
        Me.多列数据条件求和.Text = ResourceLoader.StringResources.GetString(275970)
        Me.ToolTip1.SetToolTip(Me.多列数据条件求和, ResourceLoader.StringResources.GetString(275990))
        Me.只对可见值求和.AutoSize = True
        Me.只对可见值求和.Cursor = System.Windows.Forms.Cursors.Hand
        Me.只对可见值求和.Location = New System.Drawing.Point(5, 126)
        Me.只对可见值求和.Name = ResourceLoader.StringResources.GetString(276096)
        Me.只对可见值求和.Size = New System.Drawing.Size(89, 12)
        Me.只对可见值求和.TabIndex = 7
        Me.只对可见值求和.TabStop = True
        Me.只对可见值求和.Text = ResourceLoader.StringResources.GetString(276096)
        Me.ToolTip1.SetToolTip(Me.只对可见值求和, ResourceLoader.StringResources.GetString(276114))
        Me.小写金额转大写.AutoSize = True
        Me.小写金额转大写.Cursor = System.Windows.Forms.Cursors.Hand
        Me.小写金额转大写.Location = New System.Drawing.Point(5, 101)
        Me.小写金额转大写.Name = ResourceLoader.StringResources.GetString(276170)
        Me.小写金额转大写.Size = New System.Drawing.Size(89, 12)
        ' 小写金额转大写 and 个人所得税_2018年10月以前版 both have TabIndex 1.
        Me.小写金额转大写.TabIndex = 1
        Me.小写金额转大写.TabStop = True
        Me.小写金额转大写.Text = ResourceLoader.StringResources.GetString(276170)
        Me.ToolTip1.SetToolTip(Me.小写金额转大写, ResourceLoader.StringResources.GetString(276188))
        Me.个人所得税_2018年10月以前版.AutoSize = True
        Me.个人所得税_2018年10月以前版.Cursor = System.Windows.Forms.Cursors.Hand
        Me.个人所得税_2018年10月以前版.Location = New System.Drawing.Point(7, 52)
        Me.个人所得税_2018年10月以前版.Name = ResourceLoader.StringResources.GetString(276296)
        Me.个人所得税_2018年10月以前版.Size = New System.Drawing.Size(167, 12)
        Me.个人所得税_2018年10月以前版.TabIndex = 1
        Me.个人所得税_2018年10月以前版.TabStop = True
        Me.个人所得税_2018年10月以前版.Text = ResourceLoader.StringResources.GetString(276296)
        Me.ToolTip1.SetToolTip(Me.个人所得税_2018年10月以前版, ResourceLoader.StringResources.GetString(275468))
        ' 其他 holds five links in one column at y 36, 69, 110, 141 and 176. TabIndex 2 to 6 follows
        ' that top-down order, although the last Add call is for the top link.
        Me.其他.Controls.Add(Me.生成下拉菜单)
        Me.其他.Controls.Add(Me.获取当前工作表名称)
        Me.其他.Controls.Add(Me.获取当前工作簿名称)
        Me.其他.Controls.Add(Me.身份证号15位升18位)
        Me.其他.Controls.Add(Me.从身份证提取信息)
        Me.其他.Location = New System.Drawing.Point(4, 25)
        Me.其他.Name = ResourceLoader.StringResources.GetString(111456)
        Me.其他.Size = New System.Drawing.Size(248, 246)
        Me.其他.TabIndex = 4
        Me.其他.Text = ResourceLoader.StringResources.GetString(111456)
        Me.其他.UseVisualStyleBackColor = True
        Me.生成下拉菜单.AutoSize = True
        Me.生成下拉菜单.Cursor = System.Windows.Forms.Cursors.Hand
        ' The lowest link on 其他 ends at y 188 (176 + 12), leaving 58 pixels of the page free below
        ' it.
        Me.生成下拉菜单.Location = New System.Drawing.Point(5, 176)
        Me.生成下拉菜单.Name = ResourceLoader.StringResources.GetString(276334)
        Me.生成下拉菜单.Size = New System.Drawing.Size(77, 12)
        Me.生成下拉菜单.TabIndex = 6
        Me.生成下拉菜单.TabStop = True
        Me.生成下拉菜单.Text = ResourceLoader.StringResources.GetString(276334)
        Me.ToolTip1.SetToolTip(Me.生成下拉菜单, ResourceLoader.StringResources.GetString(276350))
        Me.获取当前工作表名称.AutoSize = True
        Me.获取当前工作表名称.Cursor = System.Windows.Forms.Cursors.Hand
        Me.获取当前工作表名称.Location = New System.Drawing.Point(5, 141)
        Me.获取当前工作表名称.Name = ResourceLoader.StringResources.GetString(276396)
        Me.获取当前工作表名称.Size = New System.Drawing.Size(113, 12)
        Me.获取当前工作表名称.TabIndex = 5
        Me.获取当前工作表名称.TabStop = True
        Me.获取当前工作表名称.Text = ResourceLoader.StringResources.GetString(276396)
        Me.ToolTip1.SetToolTip(Me.获取当前工作表名称, ResourceLoader.StringResources.GetString(276418))
        Me.获取当前工作簿名称.AutoSize = True
        Me.获取当前工作簿名称.Cursor = System.Windows.Forms.Cursors.Hand
        Me.获取当前工作簿名称.Location = New System.Drawing.Point(3, 110)
        Me.获取当前工作簿名称.Name = ResourceLoader.StringResources.GetString(276462)
        Me.获取当前工作簿名称.Size = New System.Drawing.Size(113, 12)
        Me.获取当前工作簿名称.TabIndex = 4
        Me.获取当前工作簿名称.TabStop = True
        Me.获取当前工作簿名称.Text = ResourceLoader.StringResources.GetString(276462)
        Me.ToolTip1.SetToolTip(Me.获取当前工作簿名称, ResourceLoader.StringResources.GetString(276484))
        Me.身份证号15位升18位.AutoSize = True
        Me.身份证号15位升18位.Cursor = System.Windows.Forms.Cursors.Hand
        Me.身份证号15位升18位.Location = New System.Drawing.Point(5, 69)
        Me.身份证号15位升18位.Name = ResourceLoader.StringResources.GetString(276528)
        Me.身份证号15位升18位.Size = New System.Drawing.Size(113, 12)
        Me.身份证号15位升18位.TabIndex = 3
        Me.身份证号15位升18位.TabStop = True
        Me.身份证号15位升18位.Text = ResourceLoader.StringResources.GetString(276528)
        Me.ToolTip1.SetToolTip(Me.身份证号15位升18位, ResourceLoader.StringResources.GetString(276554))
        Me.从身份证提取信息.AutoSize = True
        Me.从身份证提取信息.Cursor = System.Windows.Forms.Cursors.Hand
        Me.从身份证提取信息.Location = New System.Drawing.Point(5, 36)
        Me.从身份证提取信息.Name = ResourceLoader.StringResources.GetString(276594)
        Me.从身份证提取信息.Size = New System.Drawing.Size(101, 12)
        Me.从身份证提取信息.TabIndex = 2
        Me.从身份证提取信息.TabStop = True
        Me.从身份证提取信息.Text = ResourceLoader.StringResources.GetString(276594)
        Me.ToolTip1.SetToolTip(Me.从身份证提取信息, ResourceLoader.StringResources.GetString(276614))
        ' GroupBox2 receives 19 children, GroupBox1 among them. Every Location set on them above
        ' is therefore relative to GroupBox2's client area, not to the form.
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.TextBox3)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.SubmitButton)
        Me.GroupBox2.Controls.Add(Me.HelpLabel)
        Me.GroupBox2.Controls.Add(Me.Label4x)
        Me.GroupBox2.Controls.Add(Me.NoteButton)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.TextBox4)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.ProcessButton)
        Me.GroupBox2.Controls.Add(Me.CommitButton)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.Label2)
        ' GroupBox2 spans x 263 to 564 (263 + 301) and y 3 to 277 (3 + 274). Its lowest children,
        ' the action buttons ending at y 266 (237 + 29), stay inside these bounds.
        Me.GroupBox2.Location = New System.Drawing.Point(263, 3)
        Me.GroupBox2.Name = ResourceLoader.StringResources.GetString(2548)
        Me.GroupBox2.Size = New System.Drawing.Size(301, 274)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        ' Button3 spans y 107 to 129 (107 + 22), two pixels above Button4 at 131. Rows three and
        ' four therefore sit closer together than rows one and two.
        Me.Button3.Location = New System.Drawing.Point(268, 107)
        Me.Button3.Margin = New System.Windows.Forms.Padding(2)
        Me.Button3.Name = ResourceLoader.StringResources.GetString(2820)
        Me.Button3.Size = New System.Drawing.Size(20, 22)
        ' TabIndex 20 makes Button3 the last stop in GroupBox2, after SubmitButton's 17. Label3
        ' and TextBox3 take 18 and 19, so the middle row is reached only after every other control
        ' in the panel.
        Me.Button3.TabIndex = 20
        Me.Button3.Text = ResourceLoader.StringResources.GetString(7040)
        Me.ToolTip1.SetToolTip(Me.Button3, ResourceLoader.StringResources.GetString(273772))
        Me.Button3.UseVisualStyleBackColor = True
        ' Row three (Label3, TextBox3, Button3) also starts hidden. It sits at y 107, between the
        ' visible first row at y 52 and the fourth row at y 131.
        Me.Button3.Visible = False
        Me.TextBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextBox3.Location = New System.Drawing.Point(140, 107)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox3.Name = ResourceLoader.StringResources.GetString(51366)
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(115, 21)
        Me.TextBox3.TabIndex = 19
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox3.Visible = False
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 112)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = ResourceLoader.StringResources.GetString(2462)
        Me.Label3.Size = New System.Drawing.Size(89, 12)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = ResourceLoader.StringResources.GetString(273754)
        Me.Label3.Visible = False
        ' SubmitButton gets no tooltip, unlike the other three action buttons.
        Me.SubmitButton.Location = New System.Drawing.Point(151, 237)
        Me.SubmitButton.Margin = New System.Windows.Forms.Padding(2)
        Me.SubmitButton.Name = ResourceLoader.StringResources.GetString(271138)
        Me.SubmitButton.Size = New System.Drawing.Size(62, 29)
        Me.SubmitButton.TabIndex = 17
        Me.SubmitButton.Text = ResourceLoader.StringResources.GetString(35560)
        Me.SubmitButton.UseVisualStyleBackColor = True
        Me.HelpLabel.AutoSize = True
        ' The font family comes from resource 2690, the same as the form font, and both pass
        ' gdiCharSet 134. Only the weight differs, so the bold label lines up with the regular
        ' text around it.
        Me.HelpLabel.Font = New System.Drawing.Font(ResourceLoader.StringResources.GetString(2690), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        ' The colour is read from ColorSlots at run time rather than fixed here.
        Me.HelpLabel.ForeColor = ColorSlots.GetValue(ColorSlots.HotTrack)
        ' HelpLabel spans x 79 to 136 (79 + 57) on row y 31, above the first data row at y 52.
        ' With AutoSize, a longer text widens it to the right.
        Me.HelpLabel.Location = New System.Drawing.Point(79, 31)
        Me.HelpLabel.Name = ResourceLoader.StringResources.GetString(276658)
        Me.HelpLabel.Size = New System.Drawing.Size(57, 12)
        Me.HelpLabel.TabIndex = 16
        Me.HelpLabel.Text = ResourceLoader.StringResources.GetString(276670)
        ' Label4x spans x 14 to 79 (14 + 65), and HelpLabel starts at x 79. The two therefore read
        ' as one line at y 31.
        Me.Label4x.AutoSize = True
        Me.Label4x.Location = New System.Drawing.Point(14, 31)
        Me.Label4x.Name = ResourceLoader.StringResources.GetString(276682)
        Me.Label4x.Size = New System.Drawing.Size(65, 12)
        Me.Label4x.TabIndex = 15
        Me.Label4x.Text = ResourceLoader.StringResources.GetString(276700)
        ' These settings apply to every tooltip set through ToolTip1: balloon shape, info icon and
        ' a single shared title.
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = ResourceLoader.StringResources.GetString(3290)
        ' All coordinates in this method assume a font whose average character is 6 x 12. With
        ' AutoScaleMode Font, the form rescales them when the actual font differs.
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ' Esc now presses CommitButton. Because that button's DialogResult is Cancel, a modal
        ' ShowDialog returns DialogResult.Cancel and closes the form. Changing CommitButton's
        ' DialogResult also changes what Esc returns.
        Me.CancelButton = Me.CommitButton
        ' Width 569 leaves 5 pixels to the right of GroupBox2 (263 + 301 = 564). Height 282 leaves
        ' 5 pixels below both panels (2 + 275 = 3 + 274 = 277).
        Me.ClientSize = New System.Drawing.Size(569, 282)
        ' The TabControl (x 3 to 259) and GroupBox2 (from x 263) do not overlap, so neither covers
        ' the other whatever the add order.
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TabControl1)
        ' Cursor is ambient, so child controls that do not set their own cursor show the hand as
        ' well.
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        ' Font is ambient, so every control that sets no Font of its own takes this 9-point face
        ' from resource 2690. Of all the controls built here, only HelpLabel sets its own.
        Me.Font = New System.Drawing.Font(ResourceLoader.StringResources.GetString(2690), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        ' With both boxes off, the title bar offers neither maximise nor minimise. FormBorderStyle
        ' is not set, so it keeps its default. No control sets Anchor or Dock, so nothing moves if
        ' the window size changes.
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ResourceLoader.StringResources.GetString(155132)
        ' CenterScreen places the form in the middle of the screen when it is first shown. No
        ' Location is set for the form here.
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceLoader.StringResources.GetString(155296)
        ' ResumeLayout(False) re-enables layout without running it. PerformLayout then runs one
        ' pass now that all children and sizes are set.
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        ' TabControl1 gets no PerformLayout of its own. Its five pages are resumed and laid out
        ' one by one by the calls that follow.
        Me.TabControl1.ResumeLayout(False)
        Me.日期.ResumeLayout(False)
        Me.日期.PerformLayout()
        Me.字符.ResumeLayout(False)
        Me.字符.PerformLayout()
        Me.查找.ResumeLayout(False)
        Me.查找.PerformLayout()
        Me.财税.ResumeLayout(False)
        Me.财税.PerformLayout()
        Me.其他.ResumeLayout(False)
        Me.其他.PerformLayout()
        ' GroupBox2 is resumed after GroupBox1, its child. The inner box is already laid out when
        ' the panel's own pass runs in PerformLayout.
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        ' The form itself is resumed without a PerformLayout call. Its containers were laid out by
        ' the calls above.
        Me.ResumeLayout(False)
    End Sub

End Class
