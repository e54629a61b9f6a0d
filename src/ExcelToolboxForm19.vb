Option Explicit On
Option Strict Off

Partial Class ExcelToolboxForm19
	Inherits System.Windows.Forms.Form

	<System.Diagnostics.DebuggerStepThrough()>  _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Button2 = New System.Windows.Forms.Button()
		Me.Button3 = New System.Windows.Forms.Button()
		Me.Command3 = New System.Windows.Forms.Button()
		Me.Command1 = New System.Windows.Forms.Button()
		Me.TabControl1 = New System.Windows.Forms.TabControl()
		Me.TabPage1 = New System.Windows.Forms.TabPage()
		Me.ConditionCombo = New System.Windows.Forms.ComboBox()
		Me.CriteriaCombo = New System.Windows.Forms.ComboBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Command2 = New System.Windows.Forms.Button()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Text1 = New System.Windows.Forms.TextBox()
		Me.TabPage2 = New System.Windows.Forms.TabPage()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.OptionCheckBox = New System.Windows.Forms.CheckBox()
		Me.PlainCalcRadio = New System.Windows.Forms.RadioButton()
		Me.RangeCalcRadio = New System.Windows.Forms.RadioButton()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.ShowButton = New System.Windows.Forms.Button()
		Me.YScom = New System.Windows.Forms.ComboBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.TabPage3 = New System.Windows.Forms.TabPage()
		Me.ZZ_TestTool = New System.Windows.Forms.LinkLabel()
		Me.TextBox1 = New System.Windows.Forms.TextBox()
		Me.ComboBox2 = New System.Windows.Forms.ComboBox()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.TabPage4 = New System.Windows.Forms.TabPage()
		Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
		Me.CheckBox1 = New System.Windows.Forms.CheckBox()
		Me.RadioButton5 = New System.Windows.Forms.RadioButton()
		Me.Combo1 = New System.Windows.Forms.ComboBox()
		Me.RadioButton4 = New System.Windows.Forms.RadioButton()
		Me.TextBox2 = New System.Windows.Forms.TextBox()
		Me.RadioButton3 = New System.Windows.Forms.RadioButton()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.TabPage5 = New System.Windows.Forms.TabPage()
		Me.Label15 = New System.Windows.Forms.Label()
		Me.DTJ_N2 = New System.Windows.Forms.NumericUpDown()
		Me.Label14 = New System.Windows.Forms.Label()
		Me.DTJ_N1 = New System.Windows.Forms.NumericUpDown()
		Me.DTJ_YC = New System.Windows.Forms.CheckBox()
		Me.DTJ_SL = New System.Windows.Forms.LinkLabel()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.DTJ_cxTXT = New System.Windows.Forms.TextBox()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.TabControl1.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.TabPage2.SuspendLayout()
		Me.TabPage3.SuspendLayout()
		Me.TabPage4.SuspendLayout()
		Me.TabPage5.SuspendLayout()
		CType(Me.DTJ_N2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DTJ_N1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Button2
		'
		Me.Button2.Cursor = CursorSlots.GetValue(CursorSlots.Default)
		Me.Button2.Location = New System.Drawing.Point(334, 37)
		Me.Button2.Margin = New System.Windows.Forms.Padding(2)
		Me.Button2.Name = ResourceStrings.StringTable.GetString(2786)
		Me.Button2.Size = New System.Drawing.Size(26, 23)
		Me.Button2.TabIndex = 12
		Me.Button2.Text = ResourceStrings.StringTable.GetString(7040)
		Me.ToolTip1.SetToolTip(Me.Button2, ResourceStrings.StringTable.GetString(273772))
		Me.Button2.UseVisualStyleBackColor = True
		'
		'Button3
		'
		Me.Button3.BackColor = ColorSlots.GetValue(ColorSlots.Control)
		Me.Button3.Cursor = CursorSlots.GetValue(CursorSlots.Default)
		Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Button3.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
		Me.Button3.Location = New System.Drawing.Point(220, 204)
		Me.Button3.Margin = New System.Windows.Forms.Padding(2)
		Me.Button3.Name = ResourceStrings.StringTable.GetString(2820)
		Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button3.Size = New System.Drawing.Size(85, 33)
		Me.Button3.TabIndex = 14
		Me.Button3.Text = ResourceStrings.StringTable.GetString(2804)
		Me.ToolTip1.SetToolTip(Me.Button3, BoxInt(52472))
		Me.Button3.UseVisualStyleBackColor = False
		'
		'Command3
		'
		Me.Command3.BackColor = ColorSlots.GetValue(ColorSlots.Control)
		Me.Command3.Cursor = CursorSlots.GetValue(CursorSlots.Default)
		Me.Command3.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Command3.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
		Me.Command3.Location = New System.Drawing.Point(334, 204)
		Me.Command3.Margin = New System.Windows.Forms.Padding(2)
		Me.Command3.Name = ResourceStrings.StringTable.GetString(20000)
		Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command3.Size = New System.Drawing.Size(89, 33)
		Me.Command3.TabIndex = 12
		Me.Command3.Text = BoxInt(2838)
		Me.Command3.UseVisualStyleBackColor = False
		'
		'Command1
		'
		Me.Command1.BackColor = ColorSlots.GetValue(ColorSlots.Control)
		Me.Command1.Cursor = CursorSlots.GetValue(CursorSlots.Default)
		Me.Command1.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
		Me.Command1.Location = New System.Drawing.Point(121, 204)
		Me.Command1.Margin = New System.Windows.Forms.Padding(2)
		Me.Command1.Name = BoxInt(17876)
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(82, 33)
		Me.Command1.TabIndex = 10
		Me.Command1.Text = ResourceStrings.StringTable.GetString(422096)
		Me.Command1.UseVisualStyleBackColor = False
		'
		'TabControl1
		'
		Me.TabControl1.Controls.Add(Me.TabPage1)
		Me.TabControl1.Controls.Add(Me.TabPage2)
		Me.TabControl1.Controls.Add(Me.TabPage3)
		Me.TabControl1.Controls.Add(Me.TabPage4)
		Me.TabControl1.Controls.Add(Me.TabPage5)
		Me.TabControl1.Font = New System.Drawing.Font(ResourceStrings.StringTable.GetString(2690), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.TabControl1.ItemSize = New System.Drawing.Size(72, 25)
		Me.TabControl1.Location = New System.Drawing.Point(2, 2)
		Me.TabControl1.Margin = New System.Windows.Forms.Padding(2)
		Me.TabControl1.Name = BoxInt(7320)
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(429, 198)
		Me.TabControl1.TabIndex = 13
		'
		'TabPage1
		'
		Me.TabPage1.BackColor = ColorSlots.GetValue(ColorSlots.Window)
		Me.TabPage1.Controls.Add(Me.Button2)
		Me.TabPage1.Controls.Add(Me.ConditionCombo)
		Me.TabPage1.Controls.Add(Me.CriteriaCombo)
		Me.TabPage1.Controls.Add(Me.Label2)
		Me.TabPage1.Controls.Add(Me.Command2)
		Me.TabPage1.Controls.Add(Me.Label1)
		Me.TabPage1.Controls.Add(Me.Text1)
		Me.TabPage1.Location = New System.Drawing.Point(4, 29)
		Me.TabPage1.Margin = New System.Windows.Forms.Padding(2)
		Me.TabPage1.Name = ResourceStrings.StringTable.GetString(7346)
		Me.TabPage1.Padding = New System.Windows.Forms.Padding(2)
		Me.TabPage1.Size = New System.Drawing.Size(421, 165)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = ResourceStrings.StringTable.GetString(362434)
		'
		'ConditionCombo
		'
		Me.ConditionCombo.BackColor = ColorSlots.GetValue(ColorSlots.Ninth)
		Me.ConditionCombo.Cursor = CursorSlots.GetValue(CursorSlots.Default)
		Me.ConditionCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ConditionCombo.ForeColor = ColorSlots.GetValue(ColorSlots.WindowText)
		Me.ConditionCombo.Items.AddRange(New Object() {ResourceStrings.StringTable.GetString(17972), ResourceStrings.StringTable.GetString(422112), ResourceStrings.StringTable.GetString(422124)})
		Me.ConditionCombo.Location = New System.Drawing.Point(102, 100)
		Me.ConditionCombo.Margin = New System.Windows.Forms.Padding(2)
		Me.ConditionCombo.Name = ResourceStrings.StringTable.GetString(422138)
		Me.ConditionCombo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ConditionCombo.Size = New System.Drawing.Size(176, 20)
		Me.ConditionCombo.TabIndex = 5
		'
		'CriteriaCombo
		'
		Me.CriteriaCombo.BackColor = ColorSlots.GetValue(ColorSlots.Ninth)
		Me.CriteriaCombo.Cursor = CursorSlots.GetValue(CursorSlots.Default)
		Me.CriteriaCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CriteriaCombo.ForeColor = ColorSlots.GetValue(ColorSlots.WindowText)
		Me.CriteriaCombo.Items.AddRange(New Object() {BoxInt(21734), BoxInt(16586), ResourceStrings.StringTable.GetString(5196), ResourceStrings.StringTable.GetString(283348), BoxInt(283356), BoxInt(422146), ResourceStrings.StringTable.GetString(42396)})
		Me.CriteriaCombo.Location = New System.Drawing.Point(88, 37)
		Me.CriteriaCombo.Margin = New System.Windows.Forms.Padding(2)
		Me.CriteriaCombo.Name = ResourceStrings.StringTable.GetString(422154)
		Me.CriteriaCombo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CriteriaCombo.Size = New System.Drawing.Size(74, 20)
		Me.CriteriaCombo.TabIndex = 3
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = ColorSlots.GetValue(ColorSlots.Control)
		Me.Label2.Cursor = CursorSlots.GetValue(CursorSlots.Hand)
		Me.Label2.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
		Me.Label2.Location = New System.Drawing.Point(23, 103)
		Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.Label2.Name = ResourceStrings.StringTable.GetString(2496)
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(65, 12)
		Me.Label2.TabIndex = 4
		Me.Label2.Text = BoxInt(271638)
		'
		'Command2
		'
		Me.Command2.BackColor = ColorSlots.GetValue(ColorSlots.Control)
		Me.Command2.Cursor = CursorSlots.GetValue(CursorSlots.Default)
		Me.Command2.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
		Me.Command2.Location = New System.Drawing.Point(282, 96)
		Me.Command2.Margin = New System.Windows.Forms.Padding(2)
		Me.Command2.Name = ResourceStrings.StringTable.GetString(17856)
		Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command2.Size = New System.Drawing.Size(77, 28)
		Me.Command2.TabIndex = 11
		Me.Command2.Text = BoxInt(422162)
		Me.Command2.UseVisualStyleBackColor = False
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = ColorSlots.GetValue(ColorSlots.Control)
		Me.Label1.Cursor = CursorSlots.GetValue(CursorSlots.Hand)
		Me.Label1.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
		Me.Label1.Location = New System.Drawing.Point(23, 41)
		Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.Label1.Name = BoxInt(2524)
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(65, 12)
		Me.Label1.TabIndex = 2
		Me.Label1.Text = ResourceStrings.StringTable.GetString(422178)
		'
		'Text1
		'
		Me.Text1.AcceptsReturn = True
		Me.Text1.BackColor = ColorSlots.GetValue(ColorSlots.Ninth)
		Me.Text1.Cursor = CursorSlots.GetValue(CursorSlots.IBeam)
		Me.Text1.ForeColor = ColorSlots.GetValue(ColorSlots.WindowText)
		Me.Text1.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Text1.Location = New System.Drawing.Point(170, 37)
		Me.Text1.Margin = New System.Windows.Forms.Padding(2)
		Me.Text1.MaxLength = 0
		Me.Text1.Name = ResourceStrings.StringTable.GetString(24448)
		Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text1.Size = New System.Drawing.Size(158, 21)
		Me.Text1.TabIndex = 0
		'
		'TabPage2
		'
		Me.TabPage2.BackColor = ColorSlots.GetValue(ColorSlots.Window)
		Me.TabPage2.Controls.Add(Me.Label9)
		Me.TabPage2.Controls.Add(Me.Label8)
		Me.TabPage2.Controls.Add(Me.OptionCheckBox)
		Me.TabPage2.Controls.Add(Me.PlainCalcRadio)
		Me.TabPage2.Controls.Add(Me.RangeCalcRadio)
		Me.TabPage2.Controls.Add(Me.Label4)
		Me.TabPage2.Controls.Add(Me.ShowButton)
		Me.TabPage2.Controls.Add(Me.YScom)
		Me.TabPage2.Controls.Add(Me.Label3)
		Me.TabPage2.Location = New System.Drawing.Point(4, 29)
		Me.TabPage2.Margin = New System.Windows.Forms.Padding(2)
		Me.TabPage2.Name = BoxInt(7446)
		Me.TabPage2.Padding = New System.Windows.Forms.Padding(2)
		Me.TabPage2.Size = New System.Drawing.Size(421, 165)
		Me.TabPage2.TabIndex = 1
		Me.TabPage2.Text = ResourceStrings.StringTable.GetString(422192)
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.Font = New System.Drawing.Font(CStr(BoxInt(2690)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label9.ForeColor = ColorSlots.GetValue(ColorSlots.Blue)
		Me.Label9.Location = New System.Drawing.Point(11, 137)
		Me.Label9.Name = BoxInt(6802)
		Me.Label9.Size = New System.Drawing.Size(293, 12)
		Me.Label9.TabIndex = 18
		Me.Label9.Text = ResourceStrings.StringTable.GetString(422206)
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.Font = New System.Drawing.Font(ResourceStrings.StringTable.GetString(2690), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label8.ForeColor = ColorSlots.GetValue(ColorSlots.Blue)
		Me.Label8.Location = New System.Drawing.Point(9, 109)
		Me.Label8.Name = ResourceStrings.StringTable.GetString(6898)
		Me.Label8.Size = New System.Drawing.Size(329, 12)
		Me.Label8.TabIndex = 17
		Me.Label8.Text = BoxInt(422258)
		'
		'OptionCheckBox
		'
		Me.OptionCheckBox.AutoSize = True
		Me.OptionCheckBox.Location = New System.Drawing.Point(17, 44)
		Me.OptionCheckBox.Margin = New System.Windows.Forms.Padding(2)
		Me.OptionCheckBox.Name = BoxInt(422316)
		Me.OptionCheckBox.Size = New System.Drawing.Size(204, 16)
		Me.OptionCheckBox.TabIndex = 16
		Me.OptionCheckBox.Text = BoxInt(271678)
		Me.OptionCheckBox.UseVisualStyleBackColor = True
		'
		'PlainCalcRadio
		'
		Me.PlainCalcRadio.AutoSize = True
		Me.PlainCalcRadio.Checked = True
		Me.PlainCalcRadio.Cursor = CursorSlots.GetValue(CursorSlots.Default)
		Me.PlainCalcRadio.Location = New System.Drawing.Point(229, 14)
		Me.PlainCalcRadio.Margin = New System.Windows.Forms.Padding(2)
		Me.PlainCalcRadio.Name = ResourceStrings.StringTable.GetString(422334)
		Me.PlainCalcRadio.Size = New System.Drawing.Size(59, 16)
		Me.PlainCalcRadio.TabIndex = 15
		Me.PlainCalcRadio.TabStop = True
		Me.PlainCalcRadio.Text = ResourceStrings.StringTable.GetString(422348)
		Me.PlainCalcRadio.UseVisualStyleBackColor = True
		'
		'RangeCalcRadio
		'
		Me.RangeCalcRadio.AutoSize = True
		Me.RangeCalcRadio.Cursor = CursorSlots.GetValue(CursorSlots.Default)
		Me.RangeCalcRadio.Location = New System.Drawing.Point(82, 14)
		Me.RangeCalcRadio.Margin = New System.Windows.Forms.Padding(2)
		Me.RangeCalcRadio.Name = ResourceStrings.StringTable.GetString(422358)
		Me.RangeCalcRadio.Size = New System.Drawing.Size(131, 16)
		Me.RangeCalcRadio.TabIndex = 14
		Me.RangeCalcRadio.Text = ResourceStrings.StringTable.GetString(422372)
		Me.RangeCalcRadio.UseVisualStyleBackColor = True
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = ColorSlots.GetValue(ColorSlots.Control)
		Me.Label4.Cursor = CursorSlots.GetValue(CursorSlots.Hand)
		Me.Label4.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
		Me.Label4.Location = New System.Drawing.Point(14, 16)
		Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.Label4.Name = BoxInt(2698)
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(65, 12)
		Me.Label4.TabIndex = 13
		Me.Label4.Text = BoxInt(422396)
		'
		'ShowButton
		'
		Me.ShowButton.BackColor = ColorSlots.GetValue(ColorSlots.Control)
		Me.ShowButton.Cursor = CursorSlots.GetValue(CursorSlots.Default)
		Me.ShowButton.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
		Me.ShowButton.Location = New System.Drawing.Point(207, 69)
		Me.ShowButton.Margin = New System.Windows.Forms.Padding(2)
		Me.ShowButton.Name = ResourceStrings.StringTable.GetString(422410)
		Me.ShowButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowButton.Size = New System.Drawing.Size(72, 27)
		Me.ShowButton.TabIndex = 12
		Me.ShowButton.Text = ResourceStrings.StringTable.GetString(156888)
		Me.ShowButton.UseVisualStyleBackColor = False
		'
		'YScom
		'
		Me.YScom.BackColor = ColorSlots.GetValue(ColorSlots.Ninth)
		Me.YScom.Cursor = CursorSlots.GetValue(CursorSlots.Default)
		Me.YScom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.YScom.ForeColor = ColorSlots.GetValue(ColorSlots.WindowText)
		Me.YScom.Items.AddRange(New Object() {ResourceStrings.StringTable.GetString(17972), ResourceStrings.StringTable.GetString(422112), ResourceStrings.StringTable.GetString(422124)})
		Me.YScom.Location = New System.Drawing.Point(83, 74)
		Me.YScom.Margin = New System.Windows.Forms.Padding(2)
		Me.YScom.Name = ResourceStrings.StringTable.GetString(422424)
		Me.YScom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.YScom.Size = New System.Drawing.Size(108, 20)
		Me.YScom.TabIndex = 7
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = ColorSlots.GetValue(ColorSlots.Control)
		Me.Label3.Cursor = CursorSlots.GetValue(CursorSlots.Hand)
		Me.Label3.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
		Me.Label3.Location = New System.Drawing.Point(14, 79)
		Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.Label3.Name = BoxInt(2462)
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(65, 12)
		Me.Label3.TabIndex = 6
		Me.Label3.Text = ResourceStrings.StringTable.GetString(271638)
		'
		'TabPage3
		'
		Me.TabPage3.BackColor = ColorSlots.GetValue(ColorSlots.Window)
		Me.TabPage3.Controls.Add(Me.ZZ_TestTool)
		Me.TabPage3.Controls.Add(Me.TextBox1)
		Me.TabPage3.Controls.Add(Me.ComboBox2)
		Me.TabPage3.Controls.Add(Me.Label6)
		Me.TabPage3.Controls.Add(Me.Label5)
		Me.TabPage3.Location = New System.Drawing.Point(4, 29)
		Me.TabPage3.Margin = New System.Windows.Forms.Padding(2)
		Me.TabPage3.Name = BoxInt(19002)
		Me.TabPage3.Size = New System.Drawing.Size(421, 165)
		Me.TabPage3.TabIndex = 2
		Me.TabPage3.Text = BoxInt(422438)
		'
		'ZZ_TestTool
		'
		Me.ZZ_TestTool.AutoSize = True
		Me.ZZ_TestTool.Location = New System.Drawing.Point(231, 126)
		Me.ZZ_TestTool.Name = ResourceStrings.StringTable.GetString(115346)
		Me.ZZ_TestTool.Size = New System.Drawing.Size(173, 12)
		Me.ZZ_TestTool.TabIndex = 69
		Me.ZZ_TestTool.TabStop = True
		Me.ZZ_TestTool.Text = ResourceStrings.StringTable.GetString(115372)
		'
		'TextBox1
		'
		Me.TextBox1.BackColor = ColorSlots.GetValue(ColorSlots.Eighth)
		Me.TextBox1.Location = New System.Drawing.Point(14, 36)
		Me.TextBox1.Margin = New System.Windows.Forms.Padding(2)
		Me.TextBox1.Multiline = True
		Me.TextBox1.Name = ResourceStrings.StringTable.GetString(17340)
		Me.TextBox1.Size = New System.Drawing.Size(390, 70)
		Me.TextBox1.TabIndex = 8
		'
		'ComboBox2
		'
		Me.ComboBox2.BackColor = ColorSlots.GetValue(ColorSlots.Ninth)
		Me.ComboBox2.Cursor = CursorSlots.GetValue(CursorSlots.Default)
		Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBox2.ForeColor = ColorSlots.GetValue(ColorSlots.WindowText)
		Me.ComboBox2.Items.AddRange(New Object() {BoxInt(17972), ResourceStrings.StringTable.GetString(422112), ResourceStrings.StringTable.GetString(422124)})
		Me.ComboBox2.Location = New System.Drawing.Point(81, 123)
		Me.ComboBox2.Margin = New System.Windows.Forms.Padding(2)
		Me.ComboBox2.Name = ResourceStrings.StringTable.GetString(2340)
		Me.ComboBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ComboBox2.Size = New System.Drawing.Size(133, 20)
		Me.ComboBox2.TabIndex = 7
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = ColorSlots.GetValue(ColorSlots.Control)
		Me.Label6.Cursor = CursorSlots.GetValue(CursorSlots.Hand)
		Me.Label6.ForeColor = ColorSlots.GetValue(ColorSlots.ControlText)
		Me.Label6.Location = New System.Drawing.Point(12, 127)
		Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.Label6.Name = BoxInt(2570)
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(65, 12)
		Me.Label6.TabIndex = 6
		Me.Label6.Text = BoxInt(271638)
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Font = New System.Drawing.Font(ResourceStrings.StringTable.GetString(2690), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label5.Location = New System.Drawing.Point(12, 10)
		Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.Label5.Name = ResourceStrings.StringTable.GetString(3026)
		Me.Label5.Size = New System.Drawing.Size(83, 12)
		Me.Label5.TabIndex = 0
		Me.Label5.Text = BoxInt(70412)
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'TabPage4
		'
		Me.TabPage4.BackColor = ColorSlots.GetValue(ColorSlots.Window)
		Me.TabPage4.Controls.Add(Me.LinkLabel1)
		Me.TabPage4.Controls.Add(Me.CheckBox1)
		Me.TabPage4.Controls.Add(Me.RadioButton5)
		Me.TabPage4.Controls.Add(Me.Combo1)
		Me.TabPage4.Controls.Add(Me.RadioButton4)
		Me.TabPage4.Controls.Add(Me.TextBox2)
		Me.TabPage4.Controls.Add(Me.RadioButton3)
		Me.TabPage4.Controls.Add(Me.Label7)
		Me.TabPage4.Location = New System.Drawing.Point(4, 29)
		Me.TabPage4.Margin = New System.Windows.Forms.Padding(2)
		Me.TabPage4.Name = BoxInt(70706)
		Me.TabPage4.Size = New System.Drawing.Size(421, 165)
		Me.TabPage4.TabIndex = 3
		Me.TabPage4.Text = BoxInt(422458)
		'
		'LinkLabel1
		'
		Me.LinkLabel1.AutoSize = True
		Me.LinkLabel1.Cursor = CursorSlots.GetValue(CursorSlots.Default)
		Me.LinkLabel1.Location = New System.Drawing.Point(333, 31)
		Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.LinkLabel1.Name = ResourceStrings.StringTable.GetString(2990)
		Me.LinkLabel1.Size = New System.Drawing.Size(29, 12)
		Me.LinkLabel1.TabIndex = 25
		Me.LinkLabel1.TabStop = True
		Me.LinkLabel1.Text = BoxInt(3080)
		'
		'CheckBox1
		'
		Me.CheckBox1.AutoSize = True
		Me.CheckBox1.Location = New System.Drawing.Point(270, 74)
		Me.CheckBox1.Margin = New System.Windows.Forms.Padding(2)
		Me.CheckBox1.Name = BoxInt(12528)
		Me.CheckBox1.Size = New System.Drawing.Size(72, 16)
		Me.CheckBox1.TabIndex = 24
		Me.CheckBox1.Text = ResourceStrings.StringTable.GetString(422470)
		Me.CheckBox1.UseVisualStyleBackColor = True
		'
		'RadioButton5
		'
		Me.RadioButton5.AutoSize = True
		Me.RadioButton5.Location = New System.Drawing.Point(17, 74)
		Me.RadioButton5.Margin = New System.Windows.Forms.Padding(2)
		Me.RadioButton5.Name = BoxInt(61852)
		Me.RadioButton5.Size = New System.Drawing.Size(191, 16)
		Me.RadioButton5.TabIndex = 23
		Me.RadioButton5.TabStop = True
		Me.RadioButton5.Text = BoxInt(422482)
		Me.RadioButton5.UseVisualStyleBackColor = True
		'
		'Combo1
		'
		Me.Combo1.BackColor = ColorSlots.GetValue(ColorSlots.Ninth)
		Me.Combo1.Cursor = CursorSlots.GetValue(CursorSlots.Hand)
		Me.Combo1.ForeColor = ColorSlots.GetValue(ColorSlots.WindowText)
		Me.Combo1.Location = New System.Drawing.Point(270, 26)
		Me.Combo1.Margin = New System.Windows.Forms.Padding(2)
		Me.Combo1.Name = ResourceStrings.StringTable.GetString(410516)
		Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo1.Size = New System.Drawing.Size(52, 20)
		Me.Combo1.TabIndex = 22
		'
		'RadioButton4
		'
		Me.RadioButton4.AutoSize = True
		Me.RadioButton4.Location = New System.Drawing.Point(171, 28)
		Me.RadioButton4.Margin = New System.Windows.Forms.Padding(2)
		Me.RadioButton4.Name = BoxInt(27678)
		Me.RadioButton4.Size = New System.Drawing.Size(83, 16)
		Me.RadioButton4.TabIndex = 3
		Me.RadioButton4.TabStop = True
		Me.RadioButton4.Text = ResourceStrings.StringTable.GetString(422514)
		Me.RadioButton4.UseVisualStyleBackColor = True
		'
		'TextBox2
		'
		Me.TextBox2.Location = New System.Drawing.Point(96, 25)
		Me.TextBox2.Margin = New System.Windows.Forms.Padding(2)
		Me.TextBox2.Name = ResourceStrings.StringTable.GetString(16876)
		Me.TextBox2.Size = New System.Drawing.Size(61, 21)
		Me.TextBox2.TabIndex = 2
		Me.TextBox2.Text = BoxInt(11056)
		Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'RadioButton3
		'
		Me.RadioButton3.AutoSize = True
		Me.RadioButton3.Checked = True
		Me.RadioButton3.Location = New System.Drawing.Point(16, 28)
		Me.RadioButton3.Margin = New System.Windows.Forms.Padding(2)
		Me.RadioButton3.Name = BoxInt(27454)
		Me.RadioButton3.Size = New System.Drawing.Size(83, 16)
		Me.RadioButton3.TabIndex = 1
		Me.RadioButton3.TabStop = True
		Me.RadioButton3.Text = ResourceStrings.StringTable.GetString(422528)
		Me.RadioButton3.UseVisualStyleBackColor = True
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.ForeColor = ColorSlots.GetValue(ColorSlots.HotTrack)
		Me.Label7.Location = New System.Drawing.Point(21, 122)
		Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.Label7.Name = ResourceStrings.StringTable.GetString(7160)
		Me.Label7.Size = New System.Drawing.Size(287, 12)
		Me.Label7.TabIndex = 0
		Me.Label7.Text = ResourceStrings.StringTable.GetString(422542)
		'
		'TabPage5
		'
		Me.TabPage5.BackColor = ColorSlots.GetValue(ColorSlots.Window)
		Me.TabPage5.Controls.Add(Me.Label15)
		Me.TabPage5.Controls.Add(Me.DTJ_N2)
		Me.TabPage5.Controls.Add(Me.Label14)
		Me.TabPage5.Controls.Add(Me.DTJ_N1)
		Me.TabPage5.Controls.Add(Me.DTJ_YC)
		Me.TabPage5.Controls.Add(Me.DTJ_SL)
		Me.TabPage5.Controls.Add(Me.Label13)
		Me.TabPage5.Controls.Add(Me.Label12)
		Me.TabPage5.Controls.Add(Me.Label11)
		Me.TabPage5.Controls.Add(Me.DTJ_cxTXT)
		Me.TabPage5.Controls.Add(Me.Label10)
		Me.TabPage5.Location = New System.Drawing.Point(4, 29)
		Me.TabPage5.Name = ResourceStrings.StringTable.GetString(70826)
		Me.TabPage5.Size = New System.Drawing.Size(421, 165)
		Me.TabPage5.TabIndex = 4
		Me.TabPage5.Text = ResourceStrings.StringTable.GetString(422594)
		'
		'Label15
		'
		Me.Label15.AutoSize = True
		Me.Label15.Location = New System.Drawing.Point(255, 140)
		Me.Label15.Name = ResourceStrings.StringTable.GetString(30702)
		Me.Label15.Size = New System.Drawing.Size(143, 12)
		Me.Label15.TabIndex = 10
		Me.Label15.Text = ResourceStrings.StringTable.GetString(422610)
		'
		'DTJ_N2
		'
		Me.DTJ_N2.Location = New System.Drawing.Point(208, 135)
		Me.DTJ_N2.Maximum = New Decimal(New Integer() {1050000, 0, 0, 0})
		Me.DTJ_N2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.DTJ_N2.Name = ResourceStrings.StringTable.GetString(422638)
		Me.DTJ_N2.Size = New System.Drawing.Size(43, 21)
		Me.DTJ_N2.TabIndex = 9
		Me.DTJ_N2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.DTJ_N2.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.Label14.Location = New System.Drawing.Point(165, 140)
		Me.Label14.Name = BoxInt(30744)
		Me.Label14.Size = New System.Drawing.Size(41, 12)
		Me.Label14.TabIndex = 8
		Me.Label14.Text = BoxInt(109348)
		'
		'DTJ_N1
		'
		Me.DTJ_N1.Location = New System.Drawing.Point(116, 135)
		Me.DTJ_N1.Maximum = New Decimal(New Integer() {1050000, 0, 0, 0})
		Me.DTJ_N1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.DTJ_N1.Name = ResourceStrings.StringTable.GetString(422654)
		Me.DTJ_N1.Size = New System.Drawing.Size(43, 21)
		Me.DTJ_N1.TabIndex = 7
		Me.DTJ_N1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.DTJ_N1.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'DTJ_YC
		'
		Me.DTJ_YC.AutoSize = True
		Me.DTJ_YC.Location = New System.Drawing.Point(14, 138)
		Me.DTJ_YC.Name = BoxInt(422670)
		Me.DTJ_YC.Size = New System.Drawing.Size(102, 16)
		Me.DTJ_YC.TabIndex = 6
		Me.DTJ_YC.Text = BoxInt(422686)
		Me.DTJ_YC.UseVisualStyleBackColor = True
		'
		'DTJ_SL
		'
		Me.DTJ_SL.AutoSize = True
		Me.DTJ_SL.Location = New System.Drawing.Point(271, 91)
		Me.DTJ_SL.Name = ResourceStrings.StringTable.GetString(422704)
		Me.DTJ_SL.Size = New System.Drawing.Size(53, 12)
		Me.DTJ_SL.TabIndex = 5
		Me.DTJ_SL.TabStop = True
		Me.DTJ_SL.Text = ResourceStrings.StringTable.GetString(422720)
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.Font = New System.Drawing.Font(CStr(BoxInt(2690)), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label13.Location = New System.Drawing.Point(12, 114)
		Me.Label13.Name = ResourceStrings.StringTable.GetString(30800)
		Me.Label13.Size = New System.Drawing.Size(395, 12)
		Me.Label13.TabIndex = 4
		Me.Label13.Text = ResourceStrings.StringTable.GetString(422732)
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.Font = New System.Drawing.Font(CStr(BoxInt(2690)), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label12.Location = New System.Drawing.Point(48, 90)
		Me.Label12.Name = BoxInt(30844)
		Me.Label12.Size = New System.Drawing.Size(213, 12)
		Me.Label12.TabIndex = 3
		Me.Label12.Text = ResourceStrings.StringTable.GetString(422796)
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.Location = New System.Drawing.Point(12, 67)
		Me.Label11.Name = BoxInt(29812)
		Me.Label11.Size = New System.Drawing.Size(347, 12)
		Me.Label11.TabIndex = 2
		Me.Label11.Text = BoxInt(422832)
		'
		'DTJ_cxTXT
		'
		Me.DTJ_cxTXT.BackColor = ColorSlots.GetValue(ColorSlots.Eighth)
		Me.DTJ_cxTXT.Location = New System.Drawing.Point(14, 29)
		Me.DTJ_cxTXT.Multiline = True
		Me.DTJ_cxTXT.Name = ResourceStrings.StringTable.GetString(422898)
		Me.DTJ_cxTXT.Size = New System.Drawing.Size(392, 31)
		Me.DTJ_cxTXT.TabIndex = 1
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.Location = New System.Drawing.Point(12, 8)
		Me.Label10.Name = BoxInt(30396)
		Me.Label10.Size = New System.Drawing.Size(257, 12)
		Me.Label10.TabIndex = 0
		Me.Label10.Text = ResourceStrings.StringTable.GetString(422920)
		'
		'ExcelToolboxForm19
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.Command3
		Me.ClientSize = New System.Drawing.Size(438, 244)
		Me.Controls.Add(Me.Button3)
		Me.Controls.Add(Me.TabControl1)
		Me.Controls.Add(Me.Command3)
		Me.Controls.Add(Me.Command1)
		Me.Cursor = CursorSlots.GetValue(CursorSlots.Default)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = BoxInt(422966)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = BoxInt(362434)
		Me.TopMost = True
		Me.TabControl1.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.TabPage1.PerformLayout()
		Me.TabPage2.ResumeLayout(False)
		Me.TabPage2.PerformLayout()
		Me.TabPage3.ResumeLayout(False)
		Me.TabPage3.PerformLayout()
		Me.TabPage4.ResumeLayout(False)
		Me.TabPage4.PerformLayout()
		Me.TabPage5.ResumeLayout(False)
		Me.TabPage5.PerformLayout()
		CType(Me.DTJ_N2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DTJ_N1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
    End Sub
End Class
