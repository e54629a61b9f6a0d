Partial Class ExcelToolboxForm12
    Inherits System.Windows.Forms.Form

    ''' <summary>The prefix text of the add-text page (its accessor ReadCzfControl).</summary>
    Public WithEvents Czf As System.Windows.Forms.TextBox

    ''' <summary>A plain layout of the controls the form's files declare: the books to work on
    ''' (GroupBox6), the sheets to rename (GroupBox2), one page per naming rule (SSTab1; the
    ''' page's index is the rule 改名 applies), and the run, help and close buttons. The sheet
    ''' options carry the names 改名 tells them by.</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me._components)
        Me.GroupBox6 = New GroupBox() : Me.RadioOnly = New RadioButton() : Me.RadioFold = New RadioButton()
        Me.Radiofiles = New RadioButton() : Me.CreateLogCheck = New CheckBox()
        Me.GroupBox2 = New GroupBox() : Me.Option1 = New RadioButton() : Me.Option2 = New RadioButton()
        Me.Option3 = New RadioButton() : Me.Option4 = New RadioButton() : Me.Option5 = New RadioButton()
        Me.Option6 = New RadioButton() : Me.StartRowUpDown = New NumericUpDown() : Me.SHtext = New TextBox()
        Me.Check1 = New CheckBox() : Me.XHtext = New TextBox() : Me.Label17 = New Label() : Me.Label22 = New Label()
        Me.SSTab1 = New TabControl() : Me._SSTab1_TabPage0 = New TabPage() : Me._SSTab1_TabPage1 = New TabPage()
        Me._SSTab1_TabPage2 = New TabPage() : Me._SSTab1_TabPage3 = New TabPage() : Me._SSTab1_TabPage4 = New TabPage()
        Me.TabPage1 = New TabPage()
        Me.Achk = New CheckBox() : Me.SheetNameBox = New TextBox() : Me.GroupBox1 = New GroupBox()
        Me.ApplyToSelectionRadio = New RadioButton() : Me.ApplyToAllRadio = New RadioButton()
        Me.Label1 = New Label() : Me.RowsUpDown = New NumericUpDown() : Me.Label2 = New Label()
        Me.AllFilesRadio = New RadioButton() : Me.SelectedFilesRadio = New RadioButton() : Me.Label6 = New Label()
        Me.FirstModeRadio = New RadioButton() : Me.SecondModeRadio = New RadioButton() : Me.TargetPathBox = New TextBox()
        Me.Label3 = New Label() : Me.Label8 = New Label()
        Me.AltDelimiterRadio = New RadioButton() : Me.Czf = New TextBox() : Me.DelimiterCommaRadio = New RadioButton()
        Me.DelimiterTextBox = New TextBox() : Me.Label4 = New Label() : Me.Label5 = New Label()
        Me.SortAscendingRadio = New RadioButton() : Me.SortDescendingRadio = New RadioButton()
        Me.ColumnsUpDown = New NumericUpDown() : Me.Label9 = New Label() : Me.Label12 = New Label()
        Me.FilterPatternBox = New TextBox() : Me.FilterTextBox = New TextBox() : Me.Label10 = New Label()
        Me.Label11 = New Label() : Me.Label13 = New Label()
        Me.NameFilterBox = New TextBox() : Me.Command1 = New Button() : Me.Label7 = New Label() : Me.Label14 = New Label()
        Me.HeaderCheck = New CheckBox() : Me.Label15 = New Label() : Me.Label16 = New Label()
        Me.Label23 = New Label() : Me.Label24 = New Label() : Me.StatusLabel = New Label()
        Me.ProgressBar1 = New ProgressBar() : Me.Button1 = New Button() : Me.Button6 = New Button() : Me.Command2 = New Button()
        Me.SuspendLayout()

        Place(Me.GroupBox6, Me, 8, 8, 560, 48)
        Place(Me.RadioOnly, Me.GroupBox6, 10, 18, 120, 22)
        Place(Me.RadioFold, Me.GroupBox6, 140, 18, 120, 22)
        Place(Me.Radiofiles, Me.GroupBox6, 270, 18, 120, 22)
        Place(Me.CreateLogCheck, Me.GroupBox6, 400, 18, 150, 22)

        Place(Me.GroupBox2, Me, 8, 60, 560, 104)
        Place(Me.Option1, Me.GroupBox2, 10, 18, 120, 22)
        Place(Me.Option2, Me.GroupBox2, 140, 18, 120, 22)
        Place(Me.Option3, Me.GroupBox2, 270, 18, 120, 22)
        Place(Me.Option4, Me.GroupBox2, 10, 46, 120, 22)
        Place(Me.StartRowUpDown, Me.GroupBox2, 130, 46, 60, 22)
        Place(Me.Label17, Me.GroupBox2, 196, 48, 60, 20)
        Place(Me.Option5, Me.GroupBox2, 270, 46, 100, 22)
        Place(Me.SHtext, Me.GroupBox2, 370, 46, 110, 22)
        Place(Me.Check1, Me.GroupBox2, 486, 46, 70, 22)
        Place(Me.Option6, Me.GroupBox2, 10, 74, 120, 22)
        Place(Me.XHtext, Me.GroupBox2, 130, 74, 250, 22)
        Place(Me.Label22, Me.GroupBox2, 386, 76, 170, 20)

        Place(Me.SSTab1, Me, 8, 168, 560, 180)
        For Each page As TabPage In New TabPage() {Me._SSTab1_TabPage0, Me._SSTab1_TabPage1, Me._SSTab1_TabPage2, Me._SSTab1_TabPage3, Me._SSTab1_TabPage4, Me.TabPage1}
            Me.SSTab1.TabPages.Add(page)
        Next

        Place(Me.Achk, Me._SSTab1_TabPage0, 10, 10, 120, 22)
        Place(Me.SheetNameBox, Me._SSTab1_TabPage0, 130, 10, 200, 22)
        Place(Me.GroupBox1, Me._SSTab1_TabPage0, 340, 4, 200, 64)
        Place(Me.ApplyToSelectionRadio, Me.GroupBox1, 10, 16, 180, 22)
        Place(Me.ApplyToAllRadio, Me.GroupBox1, 10, 38, 180, 22)
        Place(Me.Label1, Me._SSTab1_TabPage0, 10, 44, 110, 20)
        Place(Me.RowsUpDown, Me._SSTab1_TabPage0, 130, 42, 80, 22)
        Place(Me.Label2, Me._SSTab1_TabPage0, 10, 76, 110, 20)
        Place(Me.AllFilesRadio, Me._SSTab1_TabPage0, 130, 74, 100, 22)
        Place(Me.SelectedFilesRadio, Me._SSTab1_TabPage0, 240, 74, 100, 22)
        Place(Me.Label6, Me._SSTab1_TabPage0, 10, 106, 530, 40)

        Place(Me.FirstModeRadio, Me._SSTab1_TabPage1, 10, 10, 250, 22)
        Place(Me.SecondModeRadio, Me._SSTab1_TabPage1, 270, 10, 250, 22)
        Place(Me.Label3, Me._SSTab1_TabPage1, 10, 44, 110, 20)
        Place(Me.TargetPathBox, Me._SSTab1_TabPage1, 130, 42, 150, 22)
        Place(Me.Label8, Me._SSTab1_TabPage1, 10, 76, 530, 60)

        Place(Me.AltDelimiterRadio, Me._SSTab1_TabPage2, 10, 10, 110, 22)
        Place(Me.Czf, Me._SSTab1_TabPage2, 130, 10, 150, 22)
        Place(Me.Label4, Me._SSTab1_TabPage2, 290, 12, 240, 20)
        Place(Me.DelimiterCommaRadio, Me._SSTab1_TabPage2, 10, 42, 110, 22)
        Place(Me.DelimiterTextBox, Me._SSTab1_TabPage2, 130, 42, 150, 22)
        Place(Me.Label5, Me._SSTab1_TabPage2, 290, 44, 240, 20)

        Place(Me.SortAscendingRadio, Me._SSTab1_TabPage3, 10, 10, 110, 22)
        Place(Me.SortDescendingRadio, Me._SSTab1_TabPage3, 130, 10, 110, 22)
        Place(Me.Label9, Me._SSTab1_TabPage3, 10, 44, 110, 20)
        Place(Me.ColumnsUpDown, Me._SSTab1_TabPage3, 130, 42, 80, 22)
        Place(Me.Label12, Me._SSTab1_TabPage3, 220, 44, 300, 20)

        Place(Me.Label10, Me._SSTab1_TabPage4, 10, 12, 110, 20)
        Place(Me.FilterPatternBox, Me._SSTab1_TabPage4, 130, 10, 200, 22)
        Place(Me.Label11, Me._SSTab1_TabPage4, 10, 44, 110, 20)
        Place(Me.FilterTextBox, Me._SSTab1_TabPage4, 130, 42, 200, 22)
        Place(Me.Label13, Me._SSTab1_TabPage4, 10, 76, 530, 40)

        Place(Me.Label7, Me.TabPage1, 10, 12, 110, 20)
        Place(Me.NameFilterBox, Me.TabPage1, 130, 10, 200, 22)
        Place(Me.Command1, Me.TabPage1, 340, 9, 80, 24)
        Place(Me.Label14, Me.TabPage1, 10, 44, 530, 60)

        Place(Me.HeaderCheck, Me, 8, 352, 300, 22)
        Place(Me.Label15, Me, 316, 354, 250, 20)
        Place(Me.StatusLabel, Me, 8, 378, 560, 20)
        Place(Me.ProgressBar1, Me, 8, 402, 560, 14)
        Place(Me.Label16, Me, 8, 420, 200, 20)
        Place(Me.Label23, Me, 8, 442, 100, 20)
        Place(Me.Label24, Me, 110, 442, 100, 20)
        Place(Me.Button6, Me, 300, 430, 80, 28)
        Place(Me.Button1, Me, 392, 430, 80, 28)
        Place(Me.Command2, Me, 484, 430, 80, 28)

        Me.StartRowUpDown.Minimum = 1 : Me.StartRowUpDown.Maximum = 255
        Me.RowsUpDown.Maximum = 100000 : Me.ColumnsUpDown.Maximum = 31
        Me.Option2.Name = LookupString(177588)
        Me.Option3.Name = LookupString(156612)
        Me.Option4.Name = LookupString(156582)
        Me.Option5.Name = LookupString(477682)
        Me.Option6.Name = LookupString(482860)
        Me.ClientSize = New System.Drawing.Size(576, 466)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "ExcelToolboxForm12"
        Me.ResumeLayout(False)
    End Sub

End Class
