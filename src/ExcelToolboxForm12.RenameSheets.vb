Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ExcelToolboxForm12

    ''' <summary>After the layout: wires the handlers, sets the first choices, brings back the page
    ''' last used (OnRunClick keeps it) and then lets the handlers act.</summary>
    Private Sub InitUI()
        AddHandler Me.FormClosing, AddressOf OnFormClosing
        AddHandler Command2.Click, AddressOf OnFormClosing
        AddHandler Button6.Click, AddressOf OnHelpClick
        AddHandler Button1.Click, AddressOf OnStartClick
        AddHandler Command1.Click, AddressOf OnSelectRangeClick
        AddHandler SSTab1.SelectedIndexChanged, AddressOf OnRunClick
        AddHandler Achk.CheckedChanged, AddressOf RefreshGroupVisibility
        AddHandler SheetNameBox.TextChanged, AddressOf OnCheckFileClick
        For Each r As RadioButton In New RadioButton() {RadioOnly, RadioFold, Radiofiles}
            AddHandler r.CheckedChanged, AddressOf OnSelectionChanged
        Next
        AddHandler FirstModeRadio.CheckedChanged, AddressOf OnApplyClick
        AddHandler SecondModeRadio.CheckedChanged, AddressOf OnApplyClick
        ' RenameSheets passes the Name of the checked option control to 改名 as its mode string, and
        ' 改名 compares it with stored strings, so renaming any of these six controls changes which
        ' sheet filter applies.
        For Each r As RadioButton In New RadioButton() {Option1, Option2, Option3, Option4, Option5, Option6}
            AddHandler r.Click, AddressOf OnOptionChanged
            AddHandler r.KeyDown, AddressOf OnOptionKeyDown
        Next
        AddHandler StartRowUpDown.ValueChanged, AddressOf OnOption4Enable
        AddHandler StartRowUpDown.Enter, AddressOf OnOption4Enable
        AddHandler SHtext.Enter, AddressOf OnOption5Enable
        AddHandler SHtext.TextChanged, AddressOf OnOption5Check
        AddHandler XHtext.Enter, AddressOf OnOption6Enable
        AddHandler XHtext.TextChanged, AddressOf OnOption6Enable

        RadioOnly.Checked = True
        Option1.Checked = True
        AllFilesRadio.Checked = True
        ApplyToSelectionRadio.Checked = True
        FirstModeRadio.Checked = True
        AltDelimiterRadio.Checked = True
        SortAscendingRadio.Checked = True
        ' RowsUpDown is the starting number for numbering in 改名, and ColumnsUpDown is how many
        ' characters the cut page removes, so both start at 1.
        RowsUpDown.Value = 1
        ColumnsUpDown.Value = 1
        RefreshGroupVisibility(Achk, EventArgs.Empty)
        UpdateFuzzyCheckEnabled()
        SetControlsEnabled()
        Dim page As Integer
        ' The saved page is used only if it parses as an integer from 0 to TabCount-1; a missing
        ' or out-of-range value leaves the default page, and the change happens while _skipInit is
        ' still set.
        If Integer.TryParse(ExcelTools.ExcelHelper.ReadSetting(LookupString(482960)), page) AndAlso page >= 0 AndAlso page < SSTab1.TabCount Then
            SSTab1.SelectedIndex = page
        End If
        _skipInit = False
    End Sub

    ''' <summary>The fuzzy-name box (Check1) only counts for the name option (Option5).</summary>
    Private Sub UpdateFuzzyCheckEnabled()
        Check1.Enabled = Option5.Checked
    End Sub

    ''' <summary>The sheet-number list may be typed with full-width commas, 、 or spaces.</summary>
    Private Shared Function NormalizeSeparators(ByVal text As String) As String
        ' For example, "1，3、 5" becomes "1,3,5". Other separators such as ";" are kept, so such an
        ' entry never equals a sheet position.
        Return text.Replace("，", ",").Replace("、", ",").Replace(" ", "")
    End Function

    ''' <summary>The run: the active workbook, or the workbooks of a folder or picked files, each gets
    ''' 改名 with the checked sheet option; what 改名 reports is shown at the end.</summary>
    Private Sub OnStartClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim report As String = RenameSheets()
        ' An empty report shows no message, so a run with no complaints ends silently.
        If report <> "" Then MsgBox(report, MsgBoxStyle.Information, LookupString(3290))
    End Sub

    ''' <summary>Does the run and returns 改名's reports. The names list (page 1, second mode) is
    ''' the range TargetPathBox names on the sheet picked (else the active one), one name a sheet in
    ''' order; the old-to-new table (last page) is the two first columns of NameFilterBox's range.</summary>
    Friend Function RenameSheets() As String
        Dim report As String = ""
        Try
            Dim fw As String = ""
            For Each r As RadioButton In New RadioButton() {Option1, Option2, Option3, Option4, Option5, Option6}
                ' If no option is checked, fw stays empty.
                If r.Checked Then fw = r.Name
            Next
            ' The leading "" fills slot 0, so the k-th cell maps to sheet k, matching 改名's 1-based
            ' RangeStr; e.g. A1:A3 gives names for sheets 1 to 3.
            Dim names As New List(Of String) From {""}
            Dim table As New Dictionary(Of String, String)
            Dim sheet As Excel.Worksheet = If(_excelSheet, CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet))
            If SSTab1.SelectedIndex = 1 AndAlso SecondModeRadio.Checked Then
                ' A multi-column range is read row by row. Empty cells give "", for which 改名 keeps
                ' the old name.
                For Each cell As Excel.Range In sheet.Range(Trim(TargetPathBox.Text)).Cells
                    names.Add(CStr(If(cell.Value, "")))
                Next
            End If
            If SSTab1.SelectedIndex = 5 Then
                Dim area As Excel.Range = sheet.Range(NameFilterBox.Text)
                For row As Integer = 1 To area.Rows.Count
                    Dim key As String = CStr(If(area.Cells(row, 1).Value, ""))
                    ' Blank keys are skipped, and for a repeated key the first row wins; an empty
                    ' second column maps to "", which 改名 reports as an empty name.
                    If key <> "" AndAlso Not table.ContainsKey(key) Then table(key) = CStr(If(area.Cells(row, 2).Value, ""))
                Next
            End If
            Dim rangeStr() As String = names.ToArray()
            Dim modified As Boolean = False
            ' Only the active workbook is renamed, and it is not saved here.
            If RadioOnly.Checked Then
                Dim book As Excel.Workbook = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook
                Return 改名(book, fw, rangeStr, modified, table)
            End If
            ExcelTools.ExcelHelper.CollectFiles(RadioFold.Checked, False, True, "", "Excel", "*.xls*")
            ' A Boolean State is taken as no file list, and the run ends with an empty report.
            If TypeOf ExcelTools.ExcelHelper.State Is Boolean Then Return ""
            Dim files() As String = ExcelTools.ExcelHelper.State
            SetControlsEnabled(True)
            ' Files are used from index 1, and Math.Max keeps Maximum at least 1 when UBound is 0.
            ProgressBar1.Maximum = Math.Max(1, UBound(files))
            For i As Integer = 1 To UBound(files)
                ' The flag is checked only between workbooks, so the open one is always finished
                ' and closed first.
                If _closeRequested Then Exit For
                Dim book As Excel.Workbook = ExcelTools.ExcelHelper.ExcelApp.Workbooks.Open(files(i))
                modified = False
                report &= 改名(book, fw, rangeStr, modified, table)
                ' A workbook is saved only if some sheet name changed; Close(False) then closes it
                ' without saving again or prompting.
                If modified Then book.Save()
                book.Close(False)
                ProgressBar1.Value = i
                ' DoEvents lets the progress bar repaint and a close request set _closeRequested
                ' during the loop.
                Application.DoEvents()
            Next
        Catch ex As Exception
            ' An error stops the remaining files, and the reports gathered so far are still
            ' returned.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
        SetControlsEnabled()
        Return report
    End Function

    Private Shared Function ReadMhControl(ByVal form As ExcelToolboxForm12) As CheckBox
        Return form.Check1
    End Function

    Private Shared Function ReadShTextBox(ByVal form As ExcelToolboxForm12) As TextBox
        Return form.SHtext
    End Function

    Private Shared Function ReadMainTabControl(ByVal form As ExcelToolboxForm12) As TabControl
        Return form.SSTab1
    End Function

    ''' <summary>
    ''' 改名 reads this value as the starting number for sequential names.
    ''' </summary>
    Private Shared Function ReadAzxControl(ByVal form As ExcelToolboxForm12) As NumericUpDown
        Return form.RowsUpDown
    End Function

    ''' <summary>
    ''' In 改名 this radio selects ascending numbering.
    ''' </summary>
    Private Shared Function ReadRowRadio(ByVal form As ExcelToolboxForm12) As RadioButton
        Return form.AllFilesRadio
    End Function

    ''' <summary>
    ''' In 改名 this radio, together with descending numbering, puts the number before the base name.
    ''' </summary>
    Private Shared Function ReadColumnRadio(ByVal form As ExcelToolboxForm12) As RadioButton
        Return form.ApplyToAllRadio
    End Function

    Private Shared Function ReadFirstRadio(ByVal form As ExcelToolboxForm12) As RadioButton
        Return form.FirstModeRadio
    End Function

    ''' <summary>
    ''' 改名 puts this text in front of the old name.
    ''' </summary>
    Private Shared Function ReadCzfControl(ByVal form As ExcelToolboxForm12) As TextBox
        Return form.Czf
    End Function

    ''' <summary>
    ''' When checked, 改名 appends DelimiterTextBox's text and overrides any prefix.
    ''' </summary>
    Private Shared Function ReadChzControl(ByVal form As ExcelToolboxForm12) As RadioButton
        Return form.DelimiterCommaRadio
    End Function

    ''' <summary>
    ''' When checked, 改名 cuts from the end of the name instead of the front.
    ''' </summary>
    Private Shared Function ReadDhzControl(ByVal form As ExcelToolboxForm12) As RadioButton
        Return form.SortDescendingRadio
    End Function

    ''' <summary>
    ''' This is the text that 改名 finds and replaces; when it is empty, names stay unchanged.
    ''' </summary>
    Private Shared Function ReadEczControl(ByVal form As ExcelToolboxForm12) As TextBox
        Return form.FilterPatternBox
    End Function

    ''' <summary>
    ''' When checked, 改名 substitutes listed characters before validating the names.
    ''' </summary>
    Private Shared Function ReadSkipHeaderCheck(ByVal form As ExcelToolboxForm12) As CheckBox
        Return form.HeaderCheck
    End Function

End Class
