' Generates one Word document per worksheet row, or per run of rows that share a name, by copying
' a Word template into new documents and filling each one from the active workbook. The Button1
' click handler validates the row range and the optional name column, asks for an output folder,
' and then either opens a template file in a hidden Word instance or uses the first OLE object
' embedded in the sheet. For each row it fills the body and, when the template has headers, the
' headers and footers, and it saves only when the last row of a group is reached. The form's
' closing handler sets a flag that the loop checks between rows, so closing the form stops a run.
Imports Microsoft.VisualBasic.CompilerServices
Imports Excel = Microsoft.Office.Interop.Excel
Imports Word = Microsoft.Office.Interop.Word
Partial Public Class PLSCword

    ''' <summary>
    ''' Set only by the closing handler and checked once per row in the generation loop. Nothing in
    ''' this class resets it to False.
    ''' </summary>
    Dim dRunStatus As Boolean = False

    ''' <summary>
    ''' The Load handler is attached with AddHandler here rather than with a Handles clause.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf PLSCword_Load
    End Sub

    ''' <summary>
    ''' Every caption, message, comparison value and late-bound member name in this class comes
    ''' through here, so the checks below depend on the resource table's contents.
    ''' </summary>
    Friend Shared Function GetLocalizedString(id As Integer) As String
        Return ResourceLoader.StringResources.GetString(id)
    End Function

    Private Sub Command2_Click(sender As System.Object, e As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' The caption is changed before the help is shown for this form.
        Me.Text = GetLocalizedString(63622)
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    ''' <summary>
    ''' All validation runs before any Word instance exists, so the early Exit Sub calls in that
    ''' phase leave nothing to clean up. Word is only started after the folder and template have
    ''' been chosen.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim fileName As String = ""
        Dim baseName As String = ""
        Dim wordStarted As Boolean = False
        Dim wordApp As Word.Application = Nothing
        Dim templateDoc As Word.Document = Nothing
        Dim newDoc As Word.Document = Nothing
        Dim cell As Excel.Range = Nothing
        Dim isFirst As Boolean = True
        Dim canSave As Boolean = True
        Dim needOpenFile As Boolean
        Dim startRow, endRow, firstRow, lastRow As Integer
        Dim mergeArea As Excel.Range
        Dim workbook As Excel.Workbook
        Dim column As String
        Dim sheet As Excel.Worksheet
        Dim names As List(Of String)
        Dim folder As String
        Dim folderDialog As FolderBrowserDialog
        Dim hasHeaderFooter As Boolean
        Dim fileFormat, rowIndex, rowCount As Integer
        Dim openDialog As OpenFileDialog
        Dim section As Word.Section
        Dim rowText As String
        Dim wordCell As Word.Cell
        Dim table As Word.Table
        Dim cellText As String
        Dim otherCell As Excel.Range
        Dim i, k, rowNum, rowNo As Integer
        Dim xlApp As Excel.Application
        Try
            xlApp = ExcelTools.ExcelHelper.ExcelApp
            ' If no workbook is open, the handler returns without a message.
            If xlApp.Workbooks.Count = 0 Then Exit Sub
            workbook = xlApp.ActiveWorkbook
            startRow = CInt(NumericUpDown1.Value)
            endRow = CInt(NumericUpDown2.Value)
            column = ""
            ' The column stays empty unless the late-bound string function applied to a property
            ' of A1 returns the resource value. With no column, files are named from the workbook
            ' title and a counter, and rows are never grouped.
            If NewLateBinding.LateGet(Nothing, GetType(Strings), GetLocalizedString(63646), New Object() {CallByName(xlApp.Cells(1, 1), GetLocalizedString(10206), CallType.Get)}, Nothing, Nothing, Nothing) = GetLocalizedString(63660) Then
                column = GetLocalizedString(63134)
            End If
            ' A start row of at least 2 means the row above any processed row exists, and both the
            ' duplicate check's Offset(-1, 0) and the upward grouping scan read that row.
            If startRow < 2 Then
                MsgBox(GetLocalizedString(63676), MsgBoxStyle.Critical, GetLocalizedString(3290))
                NumericUpDown1.Focus()
                Exit Sub
            End If
            If endRow < startRow Then
                MsgBox(GetLocalizedString(63708), MsgBoxStyle.Critical, GetLocalizedString(3290))
                NumericUpDown2.Focus()
                Exit Sub
            End If
            sheet = CType(xlApp.ActiveSheet, Excel.Worksheet)
            baseName = ExcelTools.ExcelHelper.GetFileTitle(xlApp.ActiveWorkbook.Name)
            names = New List(Of String)
            If column <> "" Then
                ' This is a validation-only pass. Each unmerged name cell, and each cell at the
                ' top of a merge area, must be non-empty, must contain none of the listed resource
                ' texts, and must be unique unless it continues the run directly above it.
                For i = startRow To endRow
                    cell = xlApp.Range(column & i)
                    isFirst = True
                    If cell.MergeCells = True Then
                        mergeArea = cell.MergeArea
                        ' Merged cells below the top of their area are skipped, because only the
                        ' top cell holds the value.
                        If i <> CallByName(mergeArea.Cells(1), GetLocalizedString(12928), CallType.Get) Then isFirst = False
                    End If
                    If isFirst Then
                        cellText = Trim(Trim(CStr(cell.Value)))
                        If InStr(cellText, GetLocalizedString(29170)) > 0 Then
                            MsgBox(GetLocalizedString(10836) & i & GetLocalizedString(63738) & cellText, MsgBoxStyle.Critical, GetLocalizedString(3290))
                            Exit Sub
                        End If
                        If cellText = "" Then
                            MsgBox(GetLocalizedString(10836) & i & GetLocalizedString(63792), MsgBoxStyle.Critical, GetLocalizedString(3290))
                            Exit Sub
                        End If
                        If InStr(cellText, GetLocalizedString(12522)) > 0 Or InStr(cellText, GetLocalizedString(12522)) > 0 Or InStr(cellText, GetLocalizedString(21722)) > 0 Or InStr(cellText, GetLocalizedString(17706)) > 0 Or InStr(cellText, GetLocalizedString(4082)) > 0 Or InStr(cellText, GetLocalizedString(21722)) > 0 Or InStr(cellText, GetLocalizedString(21716)) > 0 Or InStr(cellText, GetLocalizedString(16586)) > 0 Or InStr(cellText, GetLocalizedString(21734)) > 0 Or InStr(cellText, GetLocalizedString(12510)) > 0 Or InStr(cellText, GetLocalizedString(21728)) > 0 Then
                            MsgBox(GetLocalizedString(10836) & i & GetLocalizedString(63822) & cellText, MsgBoxStyle.Critical, GetLocalizedString(3290))
                            Exit Sub
                        End If
                        ' A repeated name is accepted only when the unmerged cell directly above
                        ' has the same text. For example, rows 5 and 6 both holding A passes, and
                        ' those rows later form one group. A at row 8 after B at row 7 is
                        ' rejected, and a repeat is always rejected when the cell above is merged.
                        If names.Contains(cellText) Then
                            otherCell = cell.Offset(-1, 0)
                            If otherCell.MergeCells = False Then
                                If Trim(Trim(CStr(otherCell.Value))) <> cellText Then
                                    MsgBox(GetLocalizedString(63898) & i & GetLocalizedString(63934) & cellText & GetLocalizedString(63942), MsgBoxStyle.Critical, GetLocalizedString(3290))
                                    Exit Sub
                                End If
                            Else
                                MsgBox(GetLocalizedString(63898) & i & GetLocalizedString(63934) & cellText & GetLocalizedString(63942), MsgBoxStyle.Critical, GetLocalizedString(3290))
                                Exit Sub
                            End If
                        Else
                            names.Add(cellText)
                        End If
                    End If
                Next
            End If
            names = Nothing
            ' The template comes from a file when the sheet has no OLE objects, or when the first
            ' 13 characters of the first object's late-bound property differ from the resource
            ' value.
            i = CInt(CallByName(sheet.OLEObjects(), GetLocalizedString(35692), CallType.Get))
            If i = 0 Then needOpenFile = True
            If i > 0 Then
                If Strings.Left(CStr(CallByName(sheet.OLEObjects(1), GetLocalizedString(63992), CallType.Get)), 13) <> GetLocalizedString(64008) Then
                    needOpenFile = True
                End If
            End If
            folder = ""
            folderDialog = New FolderBrowserDialog
            ' The folder dialog opens at the saved setting when that directory still exists.
            cellText = ExcelTools.ExcelHelper.ReadSetting(GetLocalizedString(19518))
            folderDialog.ShowNewFolderButton = True
            If My.Computer.FileSystem.DirectoryExists(cellText) Then
                folderDialog.SelectedPath = cellText
            End If
            folderDialog.Description = GetLocalizedString(64038)
            Me.Activate()
            If folderDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
            folder = folderDialog.SelectedPath
            ExcelTools.ExcelHelper.WriteSetting(GetLocalizedString(19518), cellText)
            If folder = "" Then
                Me.Refresh()
                Exit Sub
            End If
            ' One trailing character is dropped when it equals the resource text that is later
            ' placed between the folder and the file name, so that text is not doubled when
            ' saving.
            If Strings.Right(folder, 1) = GetLocalizedString(17706) Then
                folder = Strings.Left(folder, Len(folder) - 1)
            End If
            Me.Refresh()
            If needOpenFile Then
                openDialog = New OpenFileDialog
                openDialog.Filter = GetLocalizedString(64060)
                openDialog.Title = GetLocalizedString(64090)
                If openDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
                fileName = openDialog.FileName
                wordApp = New Word.Application
                wordApp.Visible = False
                ' The template file opens read-only in a new Word instance that is kept hidden.
                templateDoc = wordApp.Documents.Open(fileName, , True)
            Else
                ' Otherwise the embedded object is activated through a late-bound method, and its
                ' object is used as the template. Its host Word application is reused for the new
                ' documents.
                CallByName(sheet.OLEObjects(1), GetLocalizedString(64204), CallType.Method)
                templateDoc = CType(CallByName(sheet.OLEObjects(1), GetLocalizedString(64224), CallType.Get), Word.Document)
                wordApp = templateDoc.Application
                wordApp.Visible = False
            End If
            hasHeaderFooter = False
            ' Only the even, first-page and primary headers of each section are compared with the
            ' resource value. The first one that differs turns on header and footer filling for
            ' every row.
            For Each section In templateDoc.Sections
                If section.Headers(Word.WdHeaderFooterIndex.wdHeaderFooterEvenPages).Range.Text <> GetLocalizedString(64240) Then
                    hasHeaderFooter = True
                    Exit For
                End If
                If section.Headers(Word.WdHeaderFooterIndex.wdHeaderFooterFirstPage).Range.Text <> GetLocalizedString(64240) Then
                    hasHeaderFooter = True
                    Exit For
                End If
                If section.Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Text <> GetLocalizedString(64240) Then
                    hasHeaderFooter = True
                    Exit For
                End If
            Next
            ' From here on, the catch block quits Word if anything fails.
            wordStarted = True
            wordApp.ScreenUpdating = False
            fileFormat = 16
            If RadioButton2.Checked Then fileFormat = 0
            ' Inputs and help are disabled while the run lasts. For example, rows 2 to 11 give a
            ' progress maximum of 10.
            ControlsTurnON(True)
            ProgressBar1.Value = 0
            ProgressBar1.Maximum = endRow - startRow + 1
            rowIndex = 1
            rowCount = 1
            For rowNum = startRow To endRow
                ProgressBar1.Value += 1
                Me.Refresh()
                Application.DoEvents()
                ' dRunStatus is set when the form closes, and DoEvents lets that event run between
                ' rows. On cancel, Excel's screen, alert and link flags are restored and the hidden
                ' Word is quit, closing its documents unsaved, before leaving.
                If dRunStatus Then
                    ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                    wordApp.ScreenUpdating = True
                    wordApp.Quit(False)
                    Exit Sub
                End If
                ' A lone row defaults to a group of size 1 at position 1. These two values go to
                ' FillDocumentFromWorkbook together with the row number.
                rowIndex = 1
                rowCount = 1
                firstRow = rowNum
                lastRow = rowNum
                isFirst = True
                If column <> "" Then
                    cell = sheet.Range(column & rowNum)
                    If cell.MergeCells = True Then
                        mergeArea = cell.MergeArea
                        ' For a merged name cell, rowCount is the merge height and rowIndex is the
                        ' row's 1-based place in it. For example, a merge over rows 4 to 6 with
                        ' rowNum 5 gives rowCount 3 and rowIndex 2. Only row 4 counts as the
                        ' group's first row.
                        rowCount = mergeArea.Rows.Count
                        For k = 1 To rowCount
                            If rowNum = CallByName(mergeArea.Rows(k), GetLocalizedString(12928), CallType.Get) Then
                                rowIndex = k
                                Exit For
                            End If
                        Next
                        If rowNum <> CallByName(mergeArea.Cells(1), GetLocalizedString(12928), CallType.Get) Then isFirst = False
                    ElseIf rowNum > 1 Then
                        cellText = Trim(Trim(CStr(cell.Value)))
                        ' An unmerged name cell forms a group from adjacent rows with the same
                        ' trimmed text. Each scan stops at the first merged or different cell
                        ' above and below. Example: rows 5 to 7 hold one name and rowNum is 6,
                        ' giving firstRow 5, lastRow 7, rowCount 3 and rowIndex 2. A group that runs on
                        ' past the start or end row begins at the start row or ends at the end row.
                        firstRow = startRow
                        For i = rowNum To startRow - 1 Step -1
                            otherCell = sheet.Range(column & i)
                            If otherCell.MergeCells = True Then
                                firstRow = i + 1
                                Exit For
                            End If
                            If cellText <> Trim(Trim(CStr(otherCell.Value))) Then
                                firstRow = i + 1
                                Exit For
                            End If
                        Next
                        lastRow = endRow
                        For i = rowNum To endRow + 1
                            otherCell = sheet.Range(column & i)
                            If otherCell.MergeCells = True Then
                                lastRow = i - 1
                                Exit For
                            End If
                            If cellText <> Trim(Trim(CStr(otherCell.Value))) Then
                                lastRow = i - 1
                                Exit For
                            End If
                        Next
                        ' Only a group's first row creates a document. Later rows keep filling the
                        ' newDoc that the first row created.
                        If firstRow <> rowNum Then isFirst = False
                        rowCount = lastRow - firstRow + 1
                        rowIndex = rowNum - firstRow + 1
                    End If
                    ' The file name is taken from the name cell on the group's first row and
                    ' carries over to the row that saves.
                    If isFirst Then fileName = CStr(cell.Value)
                Else
                    ' Without a name column, each row is its own file, numbered from 1. For
                    ' example, startRow 3 and rowNum 5 give the suffix 3.
                    fileName = baseName & GetLocalizedString(5242) & CStr(rowNum - startRow + 1)
                End If
                If isFirst Then
                    newDoc = wordApp.Documents.Add()
                    ' The template content is copied into the new document through the clipboard,
                    ' once per group.
                    templateDoc.Content.Copy()
                    newDoc.Content.Paste()
                    newDoc.Activate()
                End If
                ' Each fill starts at the top of the main story. The same document receives one
                ' call per row of its group, each with a different rowIndex.
                wordApp.ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekMainDocument
                wordApp.Selection.HomeKey(Word.WdUnits.wdStory)
                OfficeTools.OfficeHelper.FillDocumentFromWorkbook(wordApp, newDoc, workbook, CStr(rowNum), rowIndex, rowCount)
                If hasHeaderFooter Then
                    ' The footer is filled first, then the header of the current section, and then
                    ' each later section in turn is reached with NextHeaderFooter.
                    wordApp.ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekCurrentPageFooter
                    wordApp.Selection.HomeKey(Word.WdUnits.wdStory)
                    OfficeTools.OfficeHelper.FillDocumentFromWorkbook(wordApp, newDoc, workbook, CStr(rowNum), rowIndex, rowCount)
                    wordApp.ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekCurrentPageHeader
                    wordApp.Selection.HomeKey(Word.WdUnits.wdStory)
                    OfficeTools.OfficeHelper.FillDocumentFromWorkbook(wordApp, newDoc, workbook, CStr(rowNum), rowIndex, rowCount)
                    If wordApp.ActiveDocument.Sections.Count > 0 Then
                        ' Counting starts at 2 because the first section has just been handled, so
                        ' a one-section document runs this loop zero times. A failure in one
                        ' section is ignored and the next section is tried.
                        For i = 2 To wordApp.ActiveDocument.Sections.Count
                            Try
                                wordApp.ActiveWindow.ActivePane.View.NextHeaderFooter()
                                wordApp.Selection.HomeKey(Word.WdUnits.wdStory)
                                OfficeTools.OfficeHelper.FillDocumentFromWorkbook(wordApp, newDoc, workbook, CStr(rowNum), rowIndex, rowCount)
                            Catch ex As Exception
                            End Try
                        Next
                    End If
                End If
                ' Passing through the header view returns the window to the main document before
                ' the next row is processed.
                wordApp.ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekCurrentPageHeader
                wordApp.ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekMainDocument
                ' Only a group's last row saves. That is the bottom row of the merge area, or
                ' lastRow from the scan above; for example, a run over rows 5 to 7 saves on row 7.
                ' Without a name column, every row saves.
                canSave = True
                If column <> "" Then
                    cell = sheet.Range(column & rowNum)
                    If cell.MergeCells = True Then
                        mergeArea = cell.MergeArea
                        If rowNum <> CallByName(mergeArea.Rows(mergeArea.Rows.Count), GetLocalizedString(12928), CallType.Get) Then canSave = False
                    Else
                        If rowNum <> lastRow Then canSave = False
                    End If
                End If
                If canSave Then
                    ' Tables are walked from the bottom row up, so deleting a row does not shift
                    ' the rows still to be visited. A row is deleted when its combined trimmed
                    ' cell text is shorter than twice the column count plus one; with 3 columns,
                    ' that means fewer than 7 characters. A failure on one row is ignored.
                    If chkSCKH.Checked Then
                        rowText = ""
                        wordCell = Nothing
                        For Each table In newDoc.Tables
                            For rowNo = table.Rows.Count To 1 Step -1
                                Try
                                    wordCell = table.Cell(rowNo, 1)
                                    wordCell.Select()
                                    wordApp.Selection.SelectRow()
                                    For Each wordCell In wordApp.Selection.Cells
                                        rowText = rowText & Trim(wordCell.Range.Text)
                                    Next
                                    If Len(Trim(rowText)) < table.Range.Columns.Count * 2 + 1 Then
                                        Try
                                            wordApp.Selection.Rows.Delete()
                                        Catch ex As Exception
                                        End Try
                                    End If
                                Catch ex As Exception
                                End Try
                                rowText = ""
                            Next
                        Next
                    End If
                    ' The file is saved into the chosen folder with the format picked by
                    ' RadioButton2, then closed without a prompt.
                    newDoc.SaveAs(folder & GetLocalizedString(17706) & fileName, fileFormat)
                    newDoc.Close(False)
                End If
            Next
            ' After the last row, the template is closed unsaved and Word is quit.
            newDoc = Nothing
            templateDoc.Close(False)
            templateDoc = Nothing
            wordStarted = False
            wordApp.ScreenUpdating = True
            wordApp.Quit()
            wordApp = Nothing
            workbook = Nothing
            xlApp.ScreenUpdating = True
            ' Closing the form here sets dRunStatus, but the loop has already finished by this
            ' point.
            Me.Close()
            MsgBox(GetLocalizedString(64246), MsgBoxStyle.Information, GetLocalizedString(64280))
            ' The output folder is opened with the shell once the completion message has been
            ' dismissed.
            Process.Start(folder)
            xlApp = Nothing
        Catch ex As Exception
            If Err.Number <> 0 Then
                ' On failure the controls are re-enabled, Word is quit if the run had reached it,
                ' and the error is reported through MsgErr.
                ControlsTurnON(False)
                If wordStarted Then
                    wordApp.ScreenUpdating = True
                    wordApp.Quit()
                    wordApp = Nothing
                End If
                ExcelTools.ExcelHelper.MsgErr()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' This handles Closing and only raises the flag. A running loop sees the flag on its next row,
    ''' after DoEvents lets this event run.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        dRunStatus = True
    End Sub

    ''' <summary>
    ''' True disables the input group and the help button and shows the progress bar, and False
    ''' reverses this. Button1 and Command2 are never disabled here, so the form can still be closed
    ''' during a run, and closing it stops the run.
    ''' </summary>
    Private Sub ControlsTurnON(Optional isRunning As Boolean = False)
        GroupBox1.Enabled = Not isRunning
        GroupBox1.Enabled = Not isRunning
        ProgressBar1.Visible = isRunning
        Button2.Enabled = Not isRunning
    End Sub
End Class
