' The multi-workbook find and replace window's layout, which no file held: a plain InitializeComponent
' creating the controls its files declare (the single-file tab YI_*, the list tab DUO_*), its wiring,
' and the two helpers its handlers call that no file declared.
Partial Public Class ExcelToolForm2

    ''' <summary>
    ''' InitializeComponent runs first because every AddHandler below needs the controls it creates;
    ''' wiring an event on a field that is still Nothing throws.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' On Load, LoadGridData clears the grid and refills it from GridData.txt in APPDATA when
        ' that file exists.
        AddHandler Load, AddressOf LoadGridData
        AddHandler FormClosing, AddressOf OnFormClosing
        AddHandler TabControl1.SelectedIndexChanged, AddressOf OpenHelpLink
        AddHandler YI_CZbutton.Click, AddressOf GenerateWorkbookIndex
        AddHandler YI_THbutton.Click, AddressOf GenerateWorkbookIndex
        AddHandler YI_Help.Click, AddressOf OnResetButtonClick
        AddHandler YI_Exit.Click, AddressOf OnHelpButtonClick
        AddHandler YI_CheckBox4.CheckedChanged, AddressOf OnCheckBox4Changed
        AddHandler YI_TextBox2.TextChanged, AddressOf OnTextBox2Changed
        AddHandler YI_TextBox1.TextChanged, AddressOf HandleFormLoad
        AddHandler YI_TextBox1.Click, AddressOf RefreshSheetRadioState
        AddHandler N1NumericUpDown.ValueChanged, AddressOf HandleButtonClick
        ' The find and replace buttons share one handler, and ProcessWorkbookSheets tells them
        ' apart by the sender's Name.
        AddHandler DUO_CZbutton.Click, AddressOf ProcessWorkbookSheets
        AddHandler DUO_THbutton.Click, AddressOf ProcessWorkbookSheets
        AddHandler DUO_Help.Click, AddressOf OnFormLoad
        AddHandler DUO_Exit.Click, AddressOf CloseButton_Click
        AddHandler DUO_TextBox2.TextChanged, AddressOf OnDuoTextBox2Changed
        AddHandler DUO_TextBox1.TextChanged, AddressOf OnDuoTextBox1Changed
        AddHandler DUO_TextBox1.Click, AddressOf OnDuoSheetSelectionChanged
        AddHandler DUO_N1.ValueChanged, AddressOf OnDuoFormLoad
        AddHandler DUO_DZB.Click, AddressOf ShowContextMenuAtControl
        ' MouseDown draws a red frame around the picture box and MouseUp erases it in the form's
        ' back color, so both handlers must inflate the same rectangle.
        AddHandler DUO_PictureBox1.MouseDown, AddressOf OnPictureMouseDown
        AddHandler DUO_PictureBox1.MouseUp, AddressOf OnPicturePaint
        AddHandler 保存ToolStripMenuItem.Click, AddressOf SaveGridToFile
        AddHandler 导入ToolStripMenuItem.Click, AddressOf ImportButton_Click
        AddHandler 导出ToolStripMenuItem.Click, AddressOf ExportGridToText
    End Sub

    Private Sub InitializeComponent()
        TabControl1 = New TabControl With {.Name = "TabControl1"}
        TabPage1 = New TabPage With {.Name = "TabPage1", .Text = "TabPage1"}
        TabPage2 = New TabPage With {.Name = "TabPage2", .Text = "TabPage2"}
        ToolTip1 = New ToolTip()
        Frame1 = New GroupBox With {.Name = "Frame1", .Text = "Frame1"}
        Label5 = New Label With {.Name = "Label5"}
        WjjText = New TextBox With {.Name = "WjjText"}
        YI_Browser = New Button With {.Name = "YI_Browser", .Text = "YI_Browser"}
        YI_ChildDir = New CheckBox With {.Name = "YI_ChildDir", .Text = "YI_ChildDir"}
        Frame2 = New GroupBox With {.Name = "Frame2", .Text = "Frame2"}
        Label2 = New Label With {.Name = "Label2"}
        YI_Text2 = New TextBox With {.Name = "YI_Text2"}
        Label3 = New Label With {.Name = "Label3"}
        YI_Text3 = New TextBox With {.Name = "YI_Text3"}
        PpCheckBox = New CheckBox With {.Name = "PpCheckBox", .Text = "PpCheckBox"}
        YI_CheckBox4 = New CheckBox With {.Name = "YI_CheckBox4", .Text = "YI_CheckBox4"}
        YI_RadioButton1 = New RadioButton With {.Name = "YI_RadioButton1", .Text = "YI_RadioButton1", .Checked = True}
        YI_RadioButton2 = New RadioButton With {.Name = "YI_RadioButton2", .Text = "YI_RadioButton2"}
        GroupBox1 = New GroupBox With {.Name = "GroupBox1", .Text = "GroupBox1"}
        YI_sheetR1 = New RadioButton With {.Name = "YI_sheetR1", .Text = "YI_sheetR1", .Checked = True}
        YI_sheetR2 = New RadioButton With {.Name = "YI_sheetR2", .Text = "YI_sheetR2"}
        N1NumericUpDown = New NumericUpDown With {.Name = "N1NumericUpDown", .Minimum = 1, .Maximum = 255}
        YI_sheetR3 = New RadioButton With {.Name = "YI_sheetR3", .Text = "YI_sheetR3"}
        YI_TextBox1 = New TextBox With {.Name = "YI_TextBox1"}
        MhCheckBox = New CheckBox With {.Name = "MhCheckBox", .Text = "MhCheckBox"}
        Label6 = New Label With {.Name = "Label6"}
        GroupBox2 = New GroupBox With {.Name = "GroupBox2", .Text = "GroupBox2"}
        YI_RangeR1 = New RadioButton With {.Name = "YI_RangeR1", .Text = "YI_RangeR1", .Checked = True}
        YI_RangeR2 = New RadioButton With {.Name = "YI_RangeR2", .Text = "YI_RangeR2"}
        YI_TextBox2 = New TextBox With {.Name = "YI_TextBox2"}
        YI_Button3 = New Button With {.Name = "YI_Button3", .Text = "YI_Button3"}
        Label4 = New Label With {.Name = "Label4"}
        Ts1Label = New Label With {.Name = "Ts1Label"}
        Ts2Label = New Label With {.Name = "Ts2Label"}
        YI_ProgressBar1 = New ProgressBar With {.Name = "YI_ProgressBar1", .Visible = False}
        YI_CZbutton = New Button With {.Name = "YI_CZbutton", .Text = "YI_CZbutton"}
        YI_THbutton = New Button With {.Name = "YI_THbutton", .Text = "YI_THbutton"}
        YI_Help = New Button With {.Name = "YI_Help", .Text = "YI_Help"}
        YI_Exit = New Button With {.Name = "YI_Exit", .Text = "YI_Exit"}
        GroupBox3 = New GroupBox With {.Name = "GroupBox3", .Text = "GroupBox3"}
        Label1 = New Label With {.Name = "Label1"}
        DuoFilePath = New TextBox With {.Name = "DuoFilePath"}
        DUO_Browser = New Button With {.Name = "DUO_Browser", .Text = "DUO_Browser"}
        DUO_ChildDir = New CheckBox With {.Name = "DUO_ChildDir", .Text = "DUO_ChildDir"}
        Column1 = New DataGridViewTextBoxColumn With {.Name = "Column1", .HeaderText = "Column1"}
        Column2 = New DataGridViewTextBoxColumn With {.Name = "Column2", .HeaderText = "Column2"}
        DataGridView1 = New DataGridView With {.Name = "DataGridView1"}
        DataGridView1.Columns.AddRange(New DataGridViewColumn() {Column1, Column2})
        DUO_DZB = New Button With {.Name = "DUO_DZB", .Text = "DUO_DZB"}
        DUO_PictureBox1 = New PictureBox With {.Name = "DUO_PictureBox1"}
        DUO_PP = New CheckBox With {.Name = "DUO_PP", .Text = "DUO_PP"}
        DUO_RadioButton1 = New RadioButton With {.Name = "DUO_RadioButton1", .Text = "DUO_RadioButton1", .Checked = True}
        DUO_RadioButton2 = New RadioButton With {.Name = "DUO_RadioButton2", .Text = "DUO_RadioButton2"}
        GroupBox4 = New GroupBox With {.Name = "GroupBox4", .Text = "GroupBox4"}
        DUO_sheetR1 = New RadioButton With {.Name = "DUO_sheetR1", .Text = "DUO_sheetR1", .Checked = True}
        DUO_sheetR2 = New RadioButton With {.Name = "DUO_sheetR2", .Text = "DUO_sheetR2"}
        DUO_N1 = New NumericUpDown With {.Name = "DUO_N1", .Minimum = 1, .Maximum = 255}
        DUO_sheetR3 = New RadioButton With {.Name = "DUO_sheetR3", .Text = "DUO_sheetR3"}
        DUO_TextBox1 = New TextBox With {.Name = "DUO_TextBox1"}
        DUO_MH = New CheckBox With {.Name = "DUO_MH", .Text = "DUO_MH"}
        Label7 = New Label With {.Name = "Label7"}
        GroupBox5 = New GroupBox With {.Name = "GroupBox5", .Text = "GroupBox5"}
        DUO_RangeR1 = New RadioButton With {.Name = "DUO_RangeR1", .Text = "DUO_RangeR1", .Checked = True}
        DUO_RangeR2 = New RadioButton With {.Name = "DUO_RangeR2", .Text = "DUO_RangeR2"}
        DUO_TextBox2 = New TextBox With {.Name = "DUO_TextBox2"}
        DUO_Button3 = New Button With {.Name = "DUO_Button3", .Text = "DUO_Button3"}
        Label8 = New Label With {.Name = "Label8"}
        Label9 = New Label With {.Name = "Label9"}
        DuoStatusLabel1 = New Label With {.Name = "DuoStatusLabel1"}
        DuoStatusLabel2 = New Label With {.Name = "DuoStatusLabel2"}
        DUO_ProgressBar1 = New ProgressBar With {.Name = "DUO_ProgressBar1", .Visible = False}
        DUO_CZbutton = New Button With {.Name = "DUO_CZbutton", .Text = "DUO_CZbutton"}
        DUO_THbutton = New Button With {.Name = "DUO_THbutton", .Text = "DUO_THbutton"}
        DUO_Help = New Button With {.Name = "DUO_Help", .Text = "DUO_Help"}
        DUO_Exit = New Button With {.Name = "DUO_Exit", .Text = "DUO_Exit"}
        保存ToolStripMenuItem = New ToolStripMenuItem("保存")
        导入ToolStripMenuItem = New ToolStripMenuItem("导入")
        导出ToolStripMenuItem = New ToolStripMenuItem("导出")
        ToolStripSeparator1 = New ToolStripSeparator()
        增加行ToolStripMenuItem = New ToolStripMenuItem("增加行")
        删除当前行ToolStripMenuItem = New ToolStripMenuItem("删除当前行")
        清除ToolStripMenuItem = New ToolStripMenuItem("清除")
        ContextMenuStrip1 = New ContextMenuStrip()
        ContextMenuStrip1.Items.AddRange(New ToolStripItem() {保存ToolStripMenuItem, 导入ToolStripMenuItem, 导出ToolStripMenuItem, ToolStripSeparator1, 增加行ToolStripMenuItem, 删除当前行ToolStripMenuItem, 清除ToolStripMenuItem})
        PlaceInRows(Frame1, 570, Label5, WjjText, YI_Browser, YI_ChildDir)
        PlaceInRows(Frame2, 570, Label2, YI_Text2, Label3, YI_Text3, PpCheckBox, YI_CheckBox4, YI_RadioButton1, YI_RadioButton2)
        PlaceInRows(GroupBox1, 570, YI_sheetR1, YI_sheetR2, N1NumericUpDown, YI_sheetR3, YI_TextBox1, MhCheckBox, Label6)
        PlaceInRows(GroupBox2, 570, YI_RangeR1, YI_RangeR2, YI_TextBox2, YI_Button3, Label4)
        PlaceInRows(TabPage1, 570, Frame1, Frame2, GroupBox1, GroupBox2, Ts1Label, Ts2Label, YI_ProgressBar1, YI_CZbutton, YI_THbutton, YI_Help, YI_Exit)
        PlaceInRows(GroupBox3, 570, Label1, DuoFilePath, DUO_Browser, DUO_ChildDir)
        PlaceInRows(GroupBox4, 570, DUO_sheetR1, DUO_sheetR2, DUO_N1, DUO_sheetR3, DUO_TextBox1, DUO_MH, Label7)
        PlaceInRows(GroupBox5, 570, DUO_RangeR1, DUO_RangeR2, DUO_TextBox2, DUO_Button3, Label8, Label9)
        DataGridView1.Size = New Size(460, 120)
        DUO_PictureBox1.Size = New Size(24, 24)
        PlaceInRows(TabPage2, 570, GroupBox3, DataGridView1, DUO_DZB, DUO_PictureBox1, DUO_PP, DUO_RadioButton1, DUO_RadioButton2, GroupBox4, GroupBox5, DuoStatusLabel1, DuoStatusLabel2, DUO_ProgressBar1, DUO_CZbutton, DUO_THbutton, DUO_Help, DUO_Exit)
        TabControl1.TabPages.AddRange(New TabPage() {TabPage1, TabPage2})
        TabControl1.SetBounds(6, 6, 600, 700)
        Controls.Add(TabControl1)
        ClientSize = New Size(612, 712)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        Text = ExcelTools.ExcelHelper.msgTitle
    End Sub

    ''' <summary>Hidden text by number (see HiddenStrings.vb): an opaque token, nothing decoded.</summary>
    Friend Shared Function GetExcelItem(ByVal id As Integer) As Object
        Return HiddenText.Token.Of_(id)
    End Function

    ''' <summary>Fills the find/replace list from the file ExportGridToText writes: one "find|replace" pair a
    ''' line; a line that is no such pair is left out.</summary>
    Private Sub LoadGridFile(ByVal path As String)
        ' Reads UTF-8, the encoding that ExportGridToText and SaveGridToFile write. Rows are
        ' appended, so a caller clears the grid first, as LoadGridData does.
        For Each line As String In IO.File.ReadAllLines(path, System.Text.Encoding.UTF8)
            ' "a|b" splits into two parts and becomes a row, while "a|b|c" gives three parts and
            ' an empty line gives one, so both of those are skipped.
            Dim pair() As String = line.Split("|"c)
            If pair.Length = 2 Then DataGridView1.Rows.Add(pair(0), pair(1))
        Next
    End Sub
End Class
