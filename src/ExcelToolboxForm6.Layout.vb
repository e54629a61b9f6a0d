Partial Public Class ExcelToolboxForm6

    ''' <summary>A plain layout of the controls the form's files use, on its two tabs. 常规分割: the
    ''' direction (Frame1), the title rows (Frame2), the data start and end rows (Frame3), split by a
    ''' row count or by a key column (Frame4), the output options (Frame6), the file format
    ''' (GroupBox1), the naming (GroupBox2), then the progress bar and the run, close and help
    ''' buttons. 快速分割: the title, data and footer rows (KS_GroupBox1), the key column
    ''' (KS_GroupBox3), what each book keeps (KS_GroupBox2), format and append (KS_GroupBox4), the
    ''' naming (KS_GroupBox5), the progress bar, the status label and the buttons. The Designer
    ''' file's twins of these (ModeTabs, StartButton, ColumnComboBox …), which no code uses, are not
    ''' created; the files give no captions but the tabs' names.</summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.TabControl1 = New TabControl() : Me.常规分割 = New TabPage() : Me.快速分割 = New TabPage()
        Me.Frame1 = New GroupBox() : Me.Option1 = New RadioButton() : Me.Option2 = New RadioButton()
        Me.Frame2 = New GroupBox() : Me.Check1 = New CheckBox() : Me.Label1 = New Label() : Me.DDbth1 = New NumericUpDown()
        Me.Label2 = New Label() : Me.DDbth2 = New NumericUpDown() : Me.Label3 = New Label()
        Me.Frame3 = New GroupBox() : Me.SplitCountUpDown = New NumericUpDown() : Me.CheckBox1 = New CheckBox()
        Me.Label21 = New Label() : Me.HeaderRowsUpDown = New NumericUpDown() : Me.Label22 = New Label()
        Me.Frame4 = New GroupBox() : Me.Option3 = New RadioButton() : Me.NumericUpDown1 = New NumericUpDown()
        Me.XlsFormatRadio = New RadioButton() : Me.cCOL = New ComboBox() : Me.Check2 = New CheckBox()
        Me.CheckBox2 = New CheckBox() : Me.ZDBZ = New Button()
        Me.Frame6 = New GroupBox() : Me.Check3 = New CheckBox() : Me.cBLGS = New CheckBox()
        Me.ValidationCheck = New CheckBox() : Me.chkADD = New CheckBox()
        Me.GroupBox1 = New GroupBox() : Me.RadioButton1 = New RadioButton() : Me.RadioButton2 = New RadioButton()
        Me.GroupBox2 = New GroupBox() : Me.radioMR = New RadioButton() : Me.radioZDY = New RadioButton() : Me.linkMMFS = New LinkLabel()
        Me.ProgressBar1 = New ProgressBar() : Me.LinkLabel1 = New LinkLabel()
        Me.Command1 = New Button() : Me.Command2 = New Button() : Me.Command3 = New Button()
        Me.KS_GroupBox1 = New GroupBox() : Me.KS_TopBT = New CheckBox() : Me.QuickFirstUpDown = New NumericUpDown()
        Me.QuickSecondUpDown = New NumericUpDown() : Me.CountUpDown = New NumericUpDown()
        Me.BottomEnabledBox = New CheckBox() : Me.QuickColumnsUpDown = New NumericUpDown()
        Me.KS_GroupBox3 = New GroupBox() : Me.KS_cCOL = New ComboBox()
        Me.KS_GroupBox2 = New GroupBox() : Me.FgbzCheckBox = New CheckBox() : Me.MhgsCheckBox = New CheckBox()
        Me.GsCheckBox = New CheckBox() : Me.JcymCheckBox = New CheckBox()
        Me.KS_GroupBox4 = New GroupBox() : Me.XlsRadio = New RadioButton() : Me.XlsxRadio2 = New RadioButton()
        Me.KS_chkADD = New CheckBox() : Me.KS_chkDotAddBT = New CheckBox()
        Me.KS_GroupBox5 = New GroupBox() : Me.KS_radioMR = New RadioButton() : Me.KS_radioZDY = New RadioButton() : Me.KS_linkMMFS = New LinkLabel()
        Me.KS_ProgressBar1 = New ProgressBar() : Me.JdLabel = New Label() : Me.KS_LinkLabel1 = New LinkLabel()
        Me.QuickSplitButton = New Button() : Me.KS_help = New Button() : Me.KS_Exit = New Button()
        Me.SuspendLayout()

        Place(Me.TabControl1, Me, 6, 6, 468, 418)
        Me.TabControl1.TabPages.AddRange({Me.常规分割, Me.快速分割})
        Me.常规分割.Text = "常规分割" : Me.快速分割.Text = "快速分割"
        Dim page As Control = Me.常规分割
        Place(Me.Frame1, page, 6, 6, 446, 46)
        Place(Me.Option1, Me.Frame1, 10, 16, 200, 22) : Place(Me.Option2, Me.Frame1, 220, 16, 200, 22)
        Place(Me.Frame2, page, 6, 56, 446, 46)
        Place(Me.Check1, Me.Frame2, 10, 16, 120, 22) : Place(Me.Label1, Me.Frame2, 140, 18, 40, 20)
        Place(Me.DDbth1, Me.Frame2, 180, 16, 70, 22) : Place(Me.Label2, Me.Frame2, 255, 18, 40, 20)
        Place(Me.DDbth2, Me.Frame2, 295, 16, 70, 22) : Place(Me.Label3, Me.Frame2, 370, 18, 60, 20)
        Place(Me.Frame3, page, 6, 106, 446, 46)
        Place(Me.SplitCountUpDown, Me.Frame3, 10, 16, 80, 22) : Place(Me.CheckBox1, Me.Frame3, 110, 16, 120, 22)
        Place(Me.Label21, Me.Frame3, 235, 18, 50, 20) : Place(Me.HeaderRowsUpDown, Me.Frame3, 290, 16, 80, 22)
        Place(Me.Label22, Me.Frame3, 375, 18, 60, 20)
        Place(Me.Frame4, page, 6, 156, 446, 74)
        Place(Me.Option3, Me.Frame4, 10, 16, 150, 22) : Place(Me.NumericUpDown1, Me.Frame4, 165, 16, 80, 22)
        Place(Me.XlsFormatRadio, Me.Frame4, 10, 44, 150, 22) : Place(Me.cCOL, Me.Frame4, 165, 44, 60, 22)
        Place(Me.Check2, Me.Frame4, 235, 44, 70, 22) : Place(Me.CheckBox2, Me.Frame4, 305, 44, 70, 22)
        Place(Me.ZDBZ, Me.Frame4, 380, 42, 56, 26)
        Place(Me.Frame6, page, 6, 234, 446, 46)
        Place(Me.Check3, Me.Frame6, 10, 16, 100, 22) : Place(Me.cBLGS, Me.Frame6, 120, 16, 100, 22)
        Place(Me.ValidationCheck, Me.Frame6, 230, 16, 100, 22) : Place(Me.chkADD, Me.Frame6, 340, 16, 100, 22)
        Place(Me.GroupBox1, page, 6, 284, 220, 46)
        Place(Me.RadioButton1, Me.GroupBox1, 10, 16, 100, 22) : Place(Me.RadioButton2, Me.GroupBox1, 110, 16, 100, 22)
        Place(Me.GroupBox2, page, 232, 284, 220, 46)
        Place(Me.radioMR, Me.GroupBox2, 10, 16, 70, 22) : Place(Me.radioZDY, Me.GroupBox2, 80, 16, 70, 22)
        Place(Me.linkMMFS, Me.GroupBox2, 155, 19, 60, 20)
        Place(Me.ProgressBar1, page, 6, 336, 446, 14)
        Place(Me.LinkLabel1, page, 6, 360, 120, 20) : Place(Me.Command1, page, 200, 354, 80, 28)
        Place(Me.Command2, page, 286, 354, 80, 28) : Place(Me.Command3, page, 372, 354, 80, 28)

        page = Me.快速分割
        Place(Me.KS_GroupBox1, page, 6, 6, 446, 74)
        Place(Me.KS_TopBT, Me.KS_GroupBox1, 10, 16, 120, 22) : Place(Me.QuickFirstUpDown, Me.KS_GroupBox1, 140, 16, 80, 22)
        Place(Me.QuickSecondUpDown, Me.KS_GroupBox1, 230, 16, 80, 22) : Place(Me.CountUpDown, Me.KS_GroupBox1, 320, 16, 80, 22)
        Place(Me.BottomEnabledBox, Me.KS_GroupBox1, 10, 44, 120, 22) : Place(Me.QuickColumnsUpDown, Me.KS_GroupBox1, 140, 44, 80, 22)
        Place(Me.KS_GroupBox3, page, 6, 84, 446, 46)
        Place(Me.KS_cCOL, Me.KS_GroupBox3, 10, 16, 80, 22)
        Place(Me.KS_GroupBox2, page, 6, 134, 446, 46)
        Place(Me.FgbzCheckBox, Me.KS_GroupBox2, 10, 16, 100, 22) : Place(Me.MhgsCheckBox, Me.KS_GroupBox2, 120, 16, 100, 22)
        Place(Me.GsCheckBox, Me.KS_GroupBox2, 230, 16, 100, 22) : Place(Me.JcymCheckBox, Me.KS_GroupBox2, 340, 16, 100, 22)
        Place(Me.KS_GroupBox4, page, 6, 184, 446, 46)
        Place(Me.XlsRadio, Me.KS_GroupBox4, 10, 16, 100, 22) : Place(Me.XlsxRadio2, Me.KS_GroupBox4, 120, 16, 100, 22)
        Place(Me.KS_chkADD, Me.KS_GroupBox4, 230, 16, 100, 22) : Place(Me.KS_chkDotAddBT, Me.KS_GroupBox4, 340, 16, 100, 22)
        Place(Me.KS_GroupBox5, page, 6, 234, 446, 46)
        Place(Me.KS_radioMR, Me.KS_GroupBox5, 10, 16, 70, 22) : Place(Me.KS_radioZDY, Me.KS_GroupBox5, 80, 16, 70, 22)
        Place(Me.KS_linkMMFS, Me.KS_GroupBox5, 155, 19, 60, 20)
        Place(Me.KS_ProgressBar1, page, 6, 286, 446, 14) : Place(Me.JdLabel, page, 6, 306, 446, 40)
        Place(Me.KS_LinkLabel1, page, 6, 360, 120, 20) : Place(Me.QuickSplitButton, page, 200, 354, 80, 28)
        Place(Me.KS_Exit, page, 286, 354, 80, 28) : Place(Me.KS_help, page, 372, 354, 80, 28)

        For Each rowBox As NumericUpDown In {Me.DDbth1, Me.DDbth2, Me.SplitCountUpDown, Me.HeaderRowsUpDown, Me.NumericUpDown1,
                                             Me.QuickFirstUpDown, Me.QuickSecondUpDown, Me.CountUpDown, Me.QuickColumnsUpDown}
            rowBox.Minimum = 1 : rowBox.Maximum = 1048576
        Next
        Me.SplitCountUpDown.Value = 2 : Me.HeaderRowsUpDown.Value = 3 : Me.CountUpDown.Value = 2 : Me.QuickColumnsUpDown.Value = 3
        Me.Option1.Checked = True : Me.Check1.Checked = True : Me.XlsFormatRadio.Checked = True : Me.NumericUpDown1.Enabled = False
        Me.cCOL.Text = "A" : Me.KS_cCOL.Text = "A"
        Me.Label21.Enabled = False : Me.Label22.Enabled = False : Me.HeaderRowsUpDown.Enabled = False
        Me.RadioButton1.Checked = True : Me.radioMR.Checked = True : Me.XlsxRadio2.Checked = True : Me.KS_radioMR.Checked = True
        Me.FgbzCheckBox.Checked = True : Me.ProgressBar1.Visible = False : Me.KS_ProgressBar1.Visible = False
        Me.ClientSize = New System.Drawing.Size(480, 430)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "ExcelToolboxForm6"

        AddHandler Me.Load, AddressOf HandleFormLoad
        AddHandler Me.FormClosing, AddressOf HandleFormClosing
        AddHandler Check1.CheckedChanged, AddressOf UpdateControlStates2
        AddHandler Command1.Click, AddressOf ProcessWorkbook
        AddHandler Command2.Click, AddressOf CloseForm
        AddHandler Command3.Click, AddressOf OpenHelpLink
        AddHandler LinkLabel1.Click, AddressOf ShowInfoMessage
        AddHandler Option3.CheckedChanged, AddressOf ApplyInitialState
        AddHandler XlsFormatRadio.CheckedChanged, AddressOf UpdateControlStates
        AddHandler CheckBox1.CheckedChanged, AddressOf OnApplyCheckChanged
        AddHandler cCOL.TextChanged, AddressOf ClearSavedText
        AddHandler DDbth1.ValueChanged, AddressOf RefreshLabelText
        AddHandler DDbth2.ValueChanged, AddressOf SyncFirstOptionState
        AddHandler SplitCountUpDown.ValueChanged, AddressOf UpdateCountDisplay
        AddHandler HeaderRowsUpDown.ValueChanged, AddressOf UpdateCountIfBelowLimit
        AddHandler QuickFirstUpDown.ValueChanged, AddressOf UpdateTopBorderChecks
        AddHandler QuickSecondUpDown.ValueChanged, AddressOf UpdateBottomBorderChecks
        AddHandler CountUpDown.ValueChanged, AddressOf UpdateTopCountDisplay
        AddHandler QuickColumnsUpDown.ValueChanged, AddressOf UpdateBottomCountDisplay
        AddHandler KS_chkADD.CheckedChanged, AddressOf UpdateDotAddState
        AddHandler QuickSplitButton.Click, AddressOf ProcessWorkbookSheets
        AddHandler KS_Exit.Click, AddressOf OnCloseRequested
        AddHandler KS_help.Click, AddressOf OnHelpButtonClick
        AddHandler KS_LinkLabel1.LinkClicked, AddressOf OnLinkLabelClicked
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>Hidden text by number: an opaque token (see HiddenStrings.vb), nothing decoded.</summary>
    Private Shared Function GetLocalizedText(ByVal id As Integer) As String
        ' The text is returned as stored. ApplyInitialState and UpdateControlStates pass it to
        ' CallByName as the name of a property read from the sender, so this entry decides which
        ' property gates their enabling and disabling of controls.
        Return ResourceStrings.StringTable.GetString(id)
    End Function

End Class
