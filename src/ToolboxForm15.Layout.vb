''' <summary>ToolboxForm15's constructor and layout, which no file held: the controls its files declare
''' or use, in a plain layout. RunButton_Click runs one job per tab index 0 to 8, so TabControl1 holds
''' nine pages, 合并单元格序号 (合并单元格编写序号) the ninth; each page carries the controls of its job.
''' The files give no captions, so each control shows its name.</summary>
Partial Public Class ToolboxForm15

    ''' <summary>
    ''' Its SelectedIndex is restored from a saved setting on load, and index 3 makes the load
    ''' handler fill PX_QY from the selection.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage0 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents CG_Opt_Each As System.Windows.Forms.RadioButton
    Friend WithEvents CG_Opt_ZX As System.Windows.Forms.RadioButton
    Friend WithEvents CG_chk_FBHBKZ As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Changing its value checks CG_Opt_Each.
    ''' </summary>
    Friend WithEvents CG_N_each As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Enabled only while Check1 is checked, as is CheckBox5.
    ''' </summary>
    Friend WithEvents HHF As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents PX_COL1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Receives the first selection area's relative address, such as B2:D10.
    ''' </summary>
    Friend WithEvents PX_QY As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The controls must exist before the Load handler reads and fills them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.TabControl1 = New TabControl()
        Me.TabPage0 = New TabPage()
        Me.TabPage1 = New TabPage()
        Me.TabPage2 = New TabPage()
        Me.TabPage3 = New TabPage()
        Me.TabPage4 = New TabPage()
        Me.TabPage5 = New TabPage()
        Me.TabPage6 = New TabPage()
        Me.TabPage7 = New TabPage()
        Me.CG_Opt_Each = New RadioButton()
        Me.CG_Opt_ZX = New RadioButton()
        Me.CG_chk_FBHBKZ = New CheckBox()
        Me.CG_N_each = New NumericUpDown()
        Me.HHF = New CheckBox()
        Me.CheckBox5 = New CheckBox()
        Me.PX_COL1 = New ComboBox()
        Me.PX_QY = New TextBox()
        Me.合并单元格序号 = New TabPage()
        Me.Label23 = New Label()
        Me.Label22 = New Label()
        Me.Label20 = New Label()
        Me.ProgressBar1 = New ProgressBar()
        Me.Label24 = New Label()
        Me.HG_WrapText = New CheckBox()
        Me.GroupBox8 = New GroupBox()
        Me.KY_R2 = New RadioButton()
        Me.KY_R1 = New RadioButton()
        Me.Label25 = New Label()
        Me.HG_HBfirst = New CheckBox()
        Me.LinkLabel2 = New LinkLabel()
        Me.Label26 = New Label()
        Me.TJ_XGSL = New Button()
        Me.TJ_TCKZ = New CheckBox()
        Me.CG_chk_FBHBNR = New CheckBox()
        Me.XH_SL = New LinkLabel()
        Me.Label27 = New Label()
        Me.Label28 = New Label()
        Me.XH_N1 = New NumericUpDown()
        Me.Label29 = New Label()
        Me.Label33 = New Label()
        Me.Label32 = New Label()
        Me.LinkLabel3 = New LinkLabel()
        Me.GroupBox9 = New GroupBox()
        Me.TC_HLFWB = New CheckBox()
        Me.TC_R4 = New RadioButton()
        Me.TC_R3 = New RadioButton()
        Me.TC_R2 = New RadioButton()
        Me.TC_R1 = New RadioButton()
        Me.Label15 = New Label()
        Me.TC_YY = New LinkLabel()
        Me.Label30 = New Label()
        Me.Label35 = New Label()
        Me.Label34 = New Label()
        Me.Label31 = New Label()
        Me.TC_HF = New LinkLabel()
        Me.Command1 = New Button()
        Me.Frame1 = New GroupBox()
        Me.Check1 = New CheckBox()
        Me.Check2 = New CheckBox()
        Me.Combo1 = New ComboBox()
        Me.Frame3 = New GroupBox()
        Me.CG_Opt_LX = New RadioButton()
        Me.Frame2 = New GroupBox()
        Me.Option2 = New RadioButton()
        Me.Option1 = New RadioButton()
        Me.Label9 = New Label()
        Me.CG_Opt_HX = New RadioButton()
        Me.OptionMergeFill = New RadioButton()
        Me.SuspendLayout()
        Me.CG_chk_FBHBKZ.Location = New System.Drawing.Point(8, 8)
        Me.CG_chk_FBHBKZ.Name = "CG_chk_FBHBKZ"
        Me.CG_chk_FBHBKZ.Text = "CG_chk_FBHBKZ"
        Me.CG_chk_FBHBKZ.Size = New System.Drawing.Size(130, 20)
        Me.CG_chk_FBHBKZ.TabIndex = 73
        Me.TabPage0.Controls.Add(Me.CG_chk_FBHBKZ)
        Me.HHF.Location = New System.Drawing.Point(144, 8)
        Me.HHF.Name = "HHF"
        Me.HHF.Text = "HHF"
        Me.HHF.Size = New System.Drawing.Size(130, 20)
        Me.HHF.TabIndex = 78
        Me.TabPage0.Controls.Add(Me.HHF)
        Me.CheckBox5.Location = New System.Drawing.Point(280, 8)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Text = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(130, 20)
        Me.CheckBox5.TabIndex = 83
        Me.TabPage0.Controls.Add(Me.CheckBox5)
        Me.CG_chk_FBHBNR.Location = New System.Drawing.Point(8, 34)
        Me.CG_chk_FBHBNR.Name = "CG_chk_FBHBNR"
        Me.CG_chk_FBHBNR.Text = "CG_chk_FBHBNR"
        Me.CG_chk_FBHBNR.Size = New System.Drawing.Size(130, 20)
        Me.CG_chk_FBHBNR.TabIndex = 88
        Me.TabPage0.Controls.Add(Me.CG_chk_FBHBNR)
        Me.CG_N_each.Location = New System.Drawing.Point(8, 18)
        Me.CG_N_each.Name = "CG_N_each"
        Me.CG_N_each.Size = New System.Drawing.Size(80, 21)
        Me.CG_N_each.TabIndex = 93
        Me.Frame1.Controls.Add(Me.CG_N_each)
        Me.Frame1.Location = New System.Drawing.Point(144, 34)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(100, 47)
        Me.Frame1.TabIndex = 98
        Me.TabPage0.Controls.Add(Me.Frame1)
        Me.Check1.Location = New System.Drawing.Point(250, 34)
        Me.Check1.Name = "Check1"
        Me.Check1.Text = "Check1"
        Me.Check1.Size = New System.Drawing.Size(130, 20)
        Me.Check1.TabIndex = 103
        Me.TabPage0.Controls.Add(Me.Check1)
        Me.Check2.Location = New System.Drawing.Point(386, 34)
        Me.Check2.Name = "Check2"
        Me.Check2.Text = "Check2"
        Me.Check2.Size = New System.Drawing.Size(130, 20)
        Me.Check2.TabIndex = 108
        Me.TabPage0.Controls.Add(Me.Check2)
        Me.Combo1.Location = New System.Drawing.Point(8, 87)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.Size = New System.Drawing.Size(120, 21)
        Me.Combo1.TabIndex = 113
        Me.TabPage0.Controls.Add(Me.Combo1)
        Me.CG_Opt_Each.Location = New System.Drawing.Point(8, 18)
        Me.CG_Opt_Each.Name = "CG_Opt_Each"
        Me.CG_Opt_Each.Text = "CG_Opt_Each"
        Me.CG_Opt_Each.Size = New System.Drawing.Size(130, 20)
        Me.CG_Opt_Each.TabIndex = 118
        Me.Frame3.Controls.Add(Me.CG_Opt_Each)
        Me.CG_Opt_LX.Location = New System.Drawing.Point(144, 18)
        Me.CG_Opt_LX.Name = "CG_Opt_LX"
        Me.CG_Opt_LX.Text = "CG_Opt_LX"
        Me.CG_Opt_LX.Size = New System.Drawing.Size(130, 20)
        Me.CG_Opt_LX.TabIndex = 123
        Me.Frame3.Controls.Add(Me.CG_Opt_LX)
        Me.OptionMergeFill.Location = New System.Drawing.Point(280, 18)
        Me.OptionMergeFill.Name = "OptionMergeFill"
        Me.OptionMergeFill.Text = "OptionMergeFill"
        Me.OptionMergeFill.Size = New System.Drawing.Size(130, 20)
        Me.OptionMergeFill.TabIndex = 128
        Me.Frame3.Controls.Add(Me.OptionMergeFill)
        Me.Frame3.Location = New System.Drawing.Point(8, 114)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(420, 46)
        Me.Frame3.TabIndex = 133
        Me.TabPage0.Controls.Add(Me.Frame3)
        Me.CG_Opt_ZX.Location = New System.Drawing.Point(8, 18)
        Me.CG_Opt_ZX.Name = "CG_Opt_ZX"
        Me.CG_Opt_ZX.Text = "CG_Opt_ZX"
        Me.CG_Opt_ZX.Size = New System.Drawing.Size(130, 20)
        Me.CG_Opt_ZX.TabIndex = 138
        Me.Frame2.Controls.Add(Me.CG_Opt_ZX)
        Me.CG_Opt_HX.Location = New System.Drawing.Point(144, 18)
        Me.CG_Opt_HX.Name = "CG_Opt_HX"
        Me.CG_Opt_HX.Text = "CG_Opt_HX"
        Me.CG_Opt_HX.Size = New System.Drawing.Size(130, 20)
        Me.CG_Opt_HX.TabIndex = 143
        Me.Frame2.Controls.Add(Me.CG_Opt_HX)
        Me.Frame2.Location = New System.Drawing.Point(8, 166)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(284, 46)
        Me.Frame2.TabIndex = 148
        Me.TabPage0.Controls.Add(Me.Frame2)
        Me.Option2.Location = New System.Drawing.Point(298, 166)
        Me.Option2.Name = "Option2"
        Me.Option2.Text = "Option2"
        Me.Option2.Size = New System.Drawing.Size(130, 20)
        Me.Option2.TabIndex = 153
        Me.TabPage0.Controls.Add(Me.Option2)
        Me.Option1.Location = New System.Drawing.Point(8, 218)
        Me.Option1.Name = "Option1"
        Me.Option1.Text = "Option1"
        Me.Option1.Size = New System.Drawing.Size(130, 20)
        Me.Option1.TabIndex = 158
        Me.TabPage0.Controls.Add(Me.Option1)
        Me.TabPage0.Name = "TabPage0"
        Me.TabPage0.Text = "TabPage0"
        Me.TabPage0.UseVisualStyleBackColor = True
        Me.TJ_XGSL.Location = New System.Drawing.Point(8, 8)
        Me.TJ_XGSL.Name = "TJ_XGSL"
        Me.TJ_XGSL.Text = "TJ_XGSL"
        Me.TJ_XGSL.Size = New System.Drawing.Size(90, 25)
        Me.TJ_XGSL.TabIndex = 165
        Me.TabPage1.Controls.Add(Me.TJ_XGSL)
        Me.TJ_TCKZ.Location = New System.Drawing.Point(104, 8)
        Me.TJ_TCKZ.Name = "TJ_TCKZ"
        Me.TJ_TCKZ.Text = "TJ_TCKZ"
        Me.TJ_TCKZ.Size = New System.Drawing.Size(130, 20)
        Me.TJ_TCKZ.TabIndex = 170
        Me.TabPage1.Controls.Add(Me.TJ_TCKZ)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.PX_COL1.Location = New System.Drawing.Point(8, 8)
        Me.PX_COL1.Name = "PX_COL1"
        Me.PX_COL1.Size = New System.Drawing.Size(120, 21)
        Me.PX_COL1.TabIndex = 179
        Me.TabPage3.Controls.Add(Me.PX_COL1)
        Me.PX_QY.Location = New System.Drawing.Point(134, 8)
        Me.PX_QY.Name = "PX_QY"
        Me.PX_QY.Size = New System.Drawing.Size(120, 21)
        Me.PX_QY.TabIndex = 184
        Me.TabPage3.Controls.Add(Me.PX_QY)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.TC_R4.Location = New System.Drawing.Point(8, 18)
        Me.TC_R4.Name = "TC_R4"
        Me.TC_R4.Text = "TC_R4"
        Me.TC_R4.Size = New System.Drawing.Size(130, 20)
        Me.TC_R4.TabIndex = 193
        Me.GroupBox9.Controls.Add(Me.TC_R4)
        Me.TC_R3.Location = New System.Drawing.Point(144, 18)
        Me.TC_R3.Name = "TC_R3"
        Me.TC_R3.Text = "TC_R3"
        Me.TC_R3.Size = New System.Drawing.Size(130, 20)
        Me.TC_R3.TabIndex = 198
        Me.GroupBox9.Controls.Add(Me.TC_R3)
        Me.TC_R2.Location = New System.Drawing.Point(280, 18)
        Me.TC_R2.Name = "TC_R2"
        Me.TC_R2.Text = "TC_R2"
        Me.TC_R2.Size = New System.Drawing.Size(130, 20)
        Me.TC_R2.TabIndex = 203
        Me.GroupBox9.Controls.Add(Me.TC_R2)
        Me.TC_R1.Location = New System.Drawing.Point(8, 44)
        Me.TC_R1.Name = "TC_R1"
        Me.TC_R1.Text = "TC_R1"
        Me.TC_R1.Size = New System.Drawing.Size(130, 20)
        Me.TC_R1.TabIndex = 208
        Me.GroupBox9.Controls.Add(Me.TC_R1)
        Me.GroupBox9.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(420, 72)
        Me.GroupBox9.TabIndex = 213
        Me.TabPage5.Controls.Add(Me.GroupBox9)
        Me.TC_HLFWB.Location = New System.Drawing.Point(8, 86)
        Me.TC_HLFWB.Name = "TC_HLFWB"
        Me.TC_HLFWB.Text = "TC_HLFWB"
        Me.TC_HLFWB.Size = New System.Drawing.Size(130, 20)
        Me.TC_HLFWB.TabIndex = 218
        Me.TabPage5.Controls.Add(Me.TC_HLFWB)
        Me.TC_YY.Location = New System.Drawing.Point(144, 86)
        Me.TC_YY.Name = "TC_YY"
        Me.TC_YY.Text = "TC_YY"
        Me.TC_YY.Size = New System.Drawing.Size(100, 20)
        Me.TC_YY.TabIndex = 223
        Me.TabPage5.Controls.Add(Me.TC_YY)
        Me.TC_HF.Location = New System.Drawing.Point(250, 86)
        Me.TC_HF.Name = "TC_HF"
        Me.TC_HF.Text = "TC_HF"
        Me.TC_HF.Size = New System.Drawing.Size(100, 20)
        Me.TC_HF.TabIndex = 228
        Me.TabPage5.Controls.Add(Me.TC_HF)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Text = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        Me.KY_R2.Location = New System.Drawing.Point(8, 18)
        Me.KY_R2.Name = "KY_R2"
        Me.KY_R2.Text = "KY_R2"
        Me.KY_R2.Size = New System.Drawing.Size(130, 20)
        Me.KY_R2.TabIndex = 235
        Me.GroupBox8.Controls.Add(Me.KY_R2)
        Me.KY_R1.Location = New System.Drawing.Point(144, 18)
        Me.KY_R1.Name = "KY_R1"
        Me.KY_R1.Text = "KY_R1"
        Me.KY_R1.Size = New System.Drawing.Size(130, 20)
        Me.KY_R1.TabIndex = 240
        Me.GroupBox8.Controls.Add(Me.KY_R1)
        Me.GroupBox8.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(284, 46)
        Me.GroupBox8.TabIndex = 245
        Me.TabPage6.Controls.Add(Me.GroupBox8)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Text = "TabPage6"
        Me.TabPage6.UseVisualStyleBackColor = True
        Me.HG_WrapText.Location = New System.Drawing.Point(8, 8)
        Me.HG_WrapText.Name = "HG_WrapText"
        Me.HG_WrapText.Text = "HG_WrapText"
        Me.HG_WrapText.Size = New System.Drawing.Size(130, 20)
        Me.HG_WrapText.TabIndex = 252
        Me.TabPage7.Controls.Add(Me.HG_WrapText)
        Me.HG_HBfirst.Location = New System.Drawing.Point(144, 8)
        Me.HG_HBfirst.Name = "HG_HBfirst"
        Me.HG_HBfirst.Text = "HG_HBfirst"
        Me.HG_HBfirst.Size = New System.Drawing.Size(130, 20)
        Me.HG_HBfirst.TabIndex = 257
        Me.TabPage7.Controls.Add(Me.HG_HBfirst)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Text = "TabPage7"
        Me.TabPage7.UseVisualStyleBackColor = True
        Me.XH_SL.Location = New System.Drawing.Point(8, 8)
        Me.XH_SL.Name = "XH_SL"
        Me.XH_SL.Text = "XH_SL"
        Me.XH_SL.Size = New System.Drawing.Size(100, 20)
        Me.XH_SL.TabIndex = 264
        Me.合并单元格序号.Controls.Add(Me.XH_SL)
        Me.XH_N1.Location = New System.Drawing.Point(114, 8)
        Me.XH_N1.Name = "XH_N1"
        Me.XH_N1.Size = New System.Drawing.Size(80, 21)
        Me.XH_N1.TabIndex = 269
        Me.合并单元格序号.Controls.Add(Me.XH_N1)
        Me.合并单元格序号.Name = "合并单元格序号"
        Me.合并单元格序号.Text = "合并单元格序号"
        Me.合并单元格序号.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage0)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.合并单元格序号)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(560, 276)
        Me.TabControl1.TabIndex = 285
        Me.Controls.Add(Me.TabControl1)
        Me.Label23.Location = New System.Drawing.Point(8, 290)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 20)
        Me.Label23.TabIndex = 290
        Me.Controls.Add(Me.Label23)
        Me.Label22.Location = New System.Drawing.Point(114, 290)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "Label22"
        Me.Label22.Size = New System.Drawing.Size(100, 20)
        Me.Label22.TabIndex = 295
        Me.Controls.Add(Me.Label22)
        Me.Label20.Location = New System.Drawing.Point(220, 290)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 20)
        Me.Label20.TabIndex = 300
        Me.Controls.Add(Me.Label20)
        Me.ProgressBar1.Location = New System.Drawing.Point(326, 290)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(200, 20)
        Me.ProgressBar1.TabIndex = 305
        Me.Controls.Add(Me.ProgressBar1)
        Me.Label24.Location = New System.Drawing.Point(8, 316)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "Label24"
        Me.Label24.Size = New System.Drawing.Size(100, 20)
        Me.Label24.TabIndex = 310
        Me.Controls.Add(Me.Label24)
        Me.Label25.Location = New System.Drawing.Point(114, 316)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "Label25"
        Me.Label25.Size = New System.Drawing.Size(100, 20)
        Me.Label25.TabIndex = 315
        Me.Controls.Add(Me.Label25)
        Me.LinkLabel2.Location = New System.Drawing.Point(220, 316)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Text = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(100, 20)
        Me.LinkLabel2.TabIndex = 320
        Me.Controls.Add(Me.LinkLabel2)
        Me.Label26.Location = New System.Drawing.Point(326, 316)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "Label26"
        Me.Label26.Size = New System.Drawing.Size(100, 20)
        Me.Label26.TabIndex = 325
        Me.Controls.Add(Me.Label26)
        Me.Label27.Location = New System.Drawing.Point(432, 316)
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "Label27"
        Me.Label27.Size = New System.Drawing.Size(100, 20)
        Me.Label27.TabIndex = 330
        Me.Controls.Add(Me.Label27)
        Me.Label28.Location = New System.Drawing.Point(8, 342)
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "Label28"
        Me.Label28.Size = New System.Drawing.Size(100, 20)
        Me.Label28.TabIndex = 335
        Me.Controls.Add(Me.Label28)
        Me.Label29.Location = New System.Drawing.Point(114, 342)
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "Label29"
        Me.Label29.Size = New System.Drawing.Size(100, 20)
        Me.Label29.TabIndex = 340
        Me.Controls.Add(Me.Label29)
        Me.Label33.Location = New System.Drawing.Point(220, 342)
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "Label33"
        Me.Label33.Size = New System.Drawing.Size(100, 20)
        Me.Label33.TabIndex = 345
        Me.Controls.Add(Me.Label33)
        Me.Label32.Location = New System.Drawing.Point(326, 342)
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "Label32"
        Me.Label32.Size = New System.Drawing.Size(100, 20)
        Me.Label32.TabIndex = 350
        Me.Controls.Add(Me.Label32)
        Me.LinkLabel3.Location = New System.Drawing.Point(432, 342)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Text = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(100, 20)
        Me.LinkLabel3.TabIndex = 355
        Me.Controls.Add(Me.LinkLabel3)
        Me.Label15.Location = New System.Drawing.Point(8, 368)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 20)
        Me.Label15.TabIndex = 360
        Me.Controls.Add(Me.Label15)
        Me.Label30.Location = New System.Drawing.Point(114, 368)
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "Label30"
        Me.Label30.Size = New System.Drawing.Size(100, 20)
        Me.Label30.TabIndex = 365
        Me.Controls.Add(Me.Label30)
        Me.Label35.Location = New System.Drawing.Point(220, 368)
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "Label35"
        Me.Label35.Size = New System.Drawing.Size(100, 20)
        Me.Label35.TabIndex = 370
        Me.Controls.Add(Me.Label35)
        Me.Label34.Location = New System.Drawing.Point(326, 368)
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "Label34"
        Me.Label34.Size = New System.Drawing.Size(100, 20)
        Me.Label34.TabIndex = 375
        Me.Controls.Add(Me.Label34)
        Me.Label31.Location = New System.Drawing.Point(432, 368)
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "Label31"
        Me.Label31.Size = New System.Drawing.Size(100, 20)
        Me.Label31.TabIndex = 380
        Me.Controls.Add(Me.Label31)
        Me.Command1.Location = New System.Drawing.Point(8, 394)
        Me.Command1.Name = "Command1"
        Me.Command1.Text = "Command1"
        Me.Command1.Size = New System.Drawing.Size(90, 25)
        Me.Command1.TabIndex = 385
        Me.Controls.Add(Me.Command1)
        Me.Label9.Location = New System.Drawing.Point(104, 394)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 20)
        Me.Label9.TabIndex = 390
        Me.Controls.Add(Me.Label9)
        Me.ClientSize = New System.Drawing.Size(578, 427)
        Me.Name = "ToolboxForm15"
        Me.ResumeLayout(False)
    End Sub
End Class
