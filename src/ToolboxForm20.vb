' Deletes empty rows or empty columns from the selection, the active sheet or every worksheet of
' the active workbook. Command1_Click turns the dialog's option controls into numeric codes. HasSJ
' then decides, for each row or column, whether it holds data, either with CountA or with a cell
' walk that also treats zeros and single spaces as blank. Rows or columns without data are logged
' for undo, merged with Union and deleted in one call per sheet, after a backup is taken.
' ExitCode, set when the form closes, lets the workbook-wide loop stop between sheets, and PLip
' must be supplied through Instance before Command2 is clicked.
Imports Microsoft.Office.Interop

Public Class ToolboxForm20
    ''' <summary>
    ''' Form that opened this dialog; it is set only by Instance and is used by Command2_Click to
    ''' show or close that form again.
    ''' </summary>
    Private PLip As ExcelToolboxForm11
    ''' <summary>
    ''' Read after each DoEvents in the workbook loop, so closing the form mid-run stops processing
    ''' before the next sheet.
    ''' </summary>
    Private ExitCode As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub ToolboxForm20_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ExitCode = True
    End Sub

    ''' <summary>
    ''' Passing True locks the three option frames and Button1 and shows the progress bar for a long
    ''' run; passing False (the default) restores them.
    ''' </summary>
    Private Sub SetControlsState(Optional DollarFalse As Boolean = False)
        Frame1.Enabled = Not DollarFalse
        Frame2.Enabled = Not DollarFalse
        Frame3.Enabled = Not DollarFalse
        ProgressBar1.Visible = DollarFalse
        Button1.Enabled = Not DollarFalse
    End Sub

    ''' <summary>
    ''' Must be called before Command2 is clicked, otherwise PLip is Nothing there; the return value
    ''' is never assigned.
    ''' </summary>
    Public Function Instance(ByRef Frm As ExcelToolboxForm11) As Object
        PLip = Frm
    End Function

    Private Sub ToolboxForm20_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Location = ExcelTools.ExcelHelper.GetFormLocation(Me)
    End Sub

    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles Command2.Click
        ' PLip is still used after Close here, so the launching form is either shown again or
        ' closed according to its own checkbox.
        Me.Close()
        If PLip.chk_PLnotClosing.Checked Then
            PLip.Show()
        Else
            PLip.Close()
        End If
    End Sub

    Private Sub Option1_CheckedChanged(sender As Object, e As EventArgs) Handles Option1.CheckedChanged
        ' sender is read late-bound; the label for Check1 changes with the chosen direction, and
        ' Check1 later selects whether only the selected span is tested.
        If sender.Checked Then Check1.Text = "遇到重要性不一样的单元格范围时继续"
    End Sub

    Private Sub Option2_CheckedChanged(sender As Object, e As EventArgs) Handles Option2.CheckedChanged
        If sender.Checked Then Check1.Text = "遇到重要性不一样的单元格范围时继续（按列）"
    End Sub

    '判断单元格范围内是否有数据
    Public Function HasSJ(R As Excel.Range, QD As Integer) As Boolean
        Dim rst As Boolean = False
        Dim A1 As Object = Nothing
        If R Is Nothing Then HasSJ = False : Exit Function
        Try
            If QD = 7 Then
                If ExcelTools.ExcelHelper.ExcelApp.WorksheetFunction.CountA(R) = 0 Then
                    rst = False
                Else
                    rst = True
                End If
            Else
                For Each Cell As Excel.Range In R
                    A1 = Cell.Value
                    If Not A1 Is Nothing Then
                        rst = True
                        If IsNumeric(A1) Then
                            ' Numeric strings count too: "0" passes IsNumeric and compares equal
                            ' to 0, so it is treated as blank.
                            If A1 = 0 Then rst = False
                        End If
                        If TypeName(A1) = "String" Then
                            If A1 = " " Then rst = False
                        End If
                        ' rst can only stay True on the cell that set it, so reaching the end of
                        ' the loop means no cell held data.
                        If rst Then Exit For
                    End If
                Next
            End If
            HasSJ = rst
        Catch ex As Exception
            HasSJ = False
        End Try
    End Function

    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles Command1.Click
        Dim Sht As Excel.Worksheet
        Dim Rg As Excel.Range
        Dim DelRg As Excel.Range
        Dim S As String
        ' Codes: HL picks rows (6) or columns (7); FW 6 tests only the selected span of each row
        ' or column and FW 7 the whole row or column; QD is passed straight to HasSJ.
        Dim HL As Integer '6为删除行，7为删除列
        Dim FW As Integer
        Dim QD As Integer
        Dim BeginRow As Integer, EndRow As Integer
        Dim BeginCol As Integer, EndCol As Integer
        Dim I As Integer
        Dim Done As Boolean
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub
            Sht = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
            Rg = Nothing
            S = ""
            Done = False
            If FW1.Checked Then S = "整个单元格相同"
            If FW2.Checked Then S = "合并单元格左上角位置"
            If FW3.Checked Then S = "整个工作簿"
            If Option1.Checked Then HL = 6
            If Option2.Checked Then HL = 7
            If Check1.Checked Then FW = 6
            If Not Check1.Checked Then FW = 7
            If Check2.Checked Then QD = 6
            If Not Check2.Checked Then QD = 7
            With ExcelTools.ExcelHelper.ExcelApp
                DelRg = Nothing
                '选定区域
                If FW1.Checked Then
                    If Sht.ProtectContents Then
                        MsgBox("当前工作表受保护，请先撤销工作表保护！", MsgBoxStyle.Information, "EXCEL必备工具箱")
                        .ScreenUpdating = True
                        Exit Sub
                    End If
                    ' Limiting the selection to the used range keeps whole-row or whole-column
                    ' selections from scanning the full grid; Intersect yields Nothing when they
                    ' do not overlap.
                    Rg = .Intersect(.Selection, Sht.UsedRange)
                    If TypeName(Rg) <> "Range" Then .ScreenUpdating = True : Exit Sub
                    If Rg Is Nothing Then .ScreenUpdating = True : Exit Sub
                    ' The backup is taken before any deletion so the later undo record has the
                    ' original cells.
                    ExcelTools.ExcelHelper.UndoRecord.BackupRange(Rg, 4)
                    BeginRow = Rg.Cells(1).Row
                    ' The end is capped by the last row the helper reports, so for a selection
                    ' spanning rows 1 to 500 with data ending at row 120, only rows 1 to 120 are
                    ' tested.
                    EndRow = Math.Min(Rg.Cells(Rg.Cells.Count).Row, ExcelTools.ExcelHelper.GetLastRow(Sht, 0))
                    BeginCol = Rg.Cells(1).Column
                    EndCol = Math.Min(Rg.Cells(Rg.Cells.Count).Column, ExcelTools.ExcelHelper.GetLastColumn(Sht))
                    If HL = 6 Then
                        ' Nothing is deleted inside the loop, so the row numbers stay valid while
                        ' candidates are collected.
                        For I = EndRow To BeginRow Step -1
                            If FW = 6 Then
                                Rg = .Range(.Cells(I, BeginCol), .Cells(I, EndCol))
                            Else
                                Rg = .Rows(I)
                            End If
                            If Not HasSJ(Rg, QD) Then
                                ExcelTools.ExcelHelper.UndoRecord.RecordDeletion(Rg, True)
                                If DelRg Is Nothing Then
                                    ' EntireRow is stored even when only the selected span was
                                    ' tested, so the whole sheet row is removed.
                                    DelRg = Rg.EntireRow
                                Else
                                    DelRg = ExcelTools.ExcelHelper.ExcelApp.Union(DelRg, Rg.EntireRow)
                                End If
                            End If
                        Next
                    End If
                    If HL = 7 Then
                        For I = EndCol To BeginCol Step -1
                            If FW = 6 Then
                                Rg = .Range(.Cells(BeginRow, I), .Cells(EndRow, I))
                            Else
                                Rg = .Columns(I)
                            End If
                            If Not HasSJ(Rg, QD) Then
                                ExcelTools.ExcelHelper.UndoRecord.RecordDeletion(Rg, False)
                                If DelRg Is Nothing Then
                                    DelRg = Rg.EntireColumn
                                Else
                                    DelRg = ExcelTools.ExcelHelper.ExcelApp.Union(DelRg, Rg.EntireColumn)
                                End If
                            End If
                        Next
                    End If
                    If Not DelRg Is Nothing Then
                        ' One Delete on the combined range removes every collected row or column
                        ' at once.
                        DelRg.Delete()
                        Done = True
                    End If
                End If
                '当前工作表
                If FW2.Checked Then
                    If Sht.ProtectContents Then
                        MsgBox("当前工作表受保护，请先撤销工作表保护！", MsgBoxStyle.Information, "EXCEL必备工具箱")
                        .ScreenUpdating = True
                        Exit Sub
                    End If
                    ' .Rows and .Columns below are taken from the application, so they address the
                    ' active sheet, which is also Sht.
                    ExcelTools.ExcelHelper.UndoRecord.BackupRange(.ActiveSheet.UsedRange, 4)
                    BeginRow = 1
                    EndRow = ExcelTools.ExcelHelper.GetLastRow(Sht, 0)
                    BeginCol = 1
                    EndCol = ExcelTools.ExcelHelper.GetLastColumn(Sht)
                    If HL = 6 Then
                        For I = EndRow To BeginRow Step -1
                            If Not HasSJ(.Rows(I), QD) Then
                                ExcelTools.ExcelHelper.UndoRecord.RecordDeletion(.Rows(I), True)
                                If DelRg Is Nothing Then
                                    DelRg = .Rows(I)
                                Else
                                    DelRg = ExcelTools.ExcelHelper.ExcelApp.Union(DelRg, .Rows(I))
                                End If
                            End If
                        Next
                    End If
                    If HL = 7 Then
                        For I = EndCol To BeginCol Step -1
                            If Not HasSJ(.Columns(I), QD) Then
                                ExcelTools.ExcelHelper.UndoRecord.RecordDeletion(.Columns(I), False)
                                If DelRg Is Nothing Then
                                    DelRg = .Columns(I)
                                Else
                                    DelRg = ExcelTools.ExcelHelper.ExcelApp.Union(DelRg, .Columns(I))
                                End If
                            End If
                        Next
                    End If
                    If Not DelRg Is Nothing Then
                        DelRg.Delete()
                        Done = True
                    End If
                End If
                '整个工作簿
                If FW3.Checked Then
                    .ScreenUpdating = False
                    ' The whole workbook is backed up because deletions can touch every sheet.
                    ExcelTools.ExcelHelper.UndoRecord.BackupWorkbook(ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook, 5)
                    SetControlsState(True)
                    ProgressBar1.Value = 0
                    ' The bar advances by one per worksheet before that sheet is processed, so it
                    ' reaches Maximum on the last sheet.
                    ProgressBar1.Maximum = ExcelTools.ExcelHelper.ExcelApp.Worksheets.Count
                    For Each Sht In .Worksheets
                        ' Reset per sheet because Union cannot combine ranges from different
                        ' worksheets.
                        DelRg = Nothing
                        ProgressBar1.Value += 1
                        ' DoEvents lets the form repaint and handle a close request, which sets
                        ' ExitCode.
                        Application.DoEvents()
                        If ExitCode Then
                            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                            ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                            ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                            ' Leaving here restores the application settings but skips the undo
                            ' record and the result message.
                            Exit Sub
                        End If
                        ' Inside this With block .Rows and .Columns refer to the sheet being
                        ' looped, not the active sheet.
                        With Sht
                            If .ProtectContents Then
                                ' Protected sheets are reported and skipped; the loop continues
                                ' with the next sheet.
                                MsgBox(.Name & " 工作表受保护，已跳过！", MsgBoxStyle.Information, "EXCEL必备工具箱")
                            Else
                                BeginRow = 1
                                EndRow = ExcelTools.ExcelHelper.GetLastRow(Sht, 0)
                                BeginCol = 1
                                EndCol = ExcelTools.ExcelHelper.GetLastColumn(Sht)
                                If HL = 6 Then
                                    For I = EndRow To BeginRow Step -1
                                        If Not HasSJ(.Rows(I), QD) Then
                                            ExcelTools.ExcelHelper.UndoRecord.RecordDeletion(.Rows(I), True)
                                            If DelRg Is Nothing Then
                                                DelRg = .Rows(I)
                                            Else
                                                DelRg = ExcelTools.ExcelHelper.ExcelApp.Union(DelRg, .Rows(I))
                                            End If
                                        End If
                                    Next
                                End If
                                If HL = 7 Then
                                    For I = EndCol To BeginCol Step -1
                                        If Not HasSJ(.Columns(I), QD) Then
                                            ExcelTools.ExcelHelper.UndoRecord.RecordDeletion(.Columns(I), False)
                                            If DelRg Is Nothing Then
                                                DelRg = .Columns(I)
                                            Else
                                                DelRg = ExcelTools.ExcelHelper.ExcelApp.Union(DelRg, .Columns(I))
                                            End If
                                        End If
                                    Next
                                End If
                            End If
                        End With
                        If Not DelRg Is Nothing Then
                            DelRg.Delete()
                            Done = True
                        End If
                    Next
                End If
                ' Screen updating is restored for all three scopes before the controls are
                ' unlocked.
                .ScreenUpdating = True
            End With
            SetControlsState(False)
            ' Registered after all deletions so the backups and logged deletions form one undo
            ' step.
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation("批量删除空行列")
            ' Done is True if any scope deleted at least one row or column; S names the chosen
            ' scope in the message.
            If Done Then MsgBox(S & " 中的空" & IIf(HL = 6, "行", "列") & "已全部删除！", MsgBoxStyle.Information, "EXCEL必备工具箱")
            If Not Done Then MsgBox(S & " 中没有找到空" & IIf(HL = 6, "行", "列"), MsgBoxStyle.Information, "EXCEL必备工具箱")
            ' Checked keeps the dialog open for another run; otherwise it closes.
            If chk_PLnotClosing.Checked Then
                Me.Activate()
            Else
                Me.Close()
            End If
        Catch ex As Exception
            ' Errors are shown to the user and screen updating is turned back on, since the
            ' workbook branch may have turned it off.
            MsgBox(ex.Message, MsgBoxStyle.Information, "EXCEL必备工具箱")
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

End Class
