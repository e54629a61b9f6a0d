' Translates the text of the selected cells on the active sheet through an online service and
' writes each result either back into the same cell or into the cell to its right. It first checks
' that a workbook is open, that the two languages differ, that the selection's type name matches a
' resource string, that part of the selection lies in the used range and that the sheet is
' unprotected. It then walks the cells while updating a progress bar and polling `_isBusy` so the
' run can stop early. Any exception goes to `RestoreExcelState`.
Imports ExcelTools
Imports System.Net
Imports Microsoft.Office.Interop

Partial Public Class ToolboxForm7
    Inherits System.Windows.Forms.Form

    '语言字典

    '开始
    Private Sub TranslateSelection(sender As Object, e As EventArgs)
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                '无工作簿
                Exit Sub
            End If
            If ComboBox1.Text = ComboBox2.Text Then
                '语言一样无需翻译
                MsgBox("源语言与目标语言一样，无需翻译！", MsgBoxStyle.Information, GetResourceString(3290))
                Exit Sub
            End If
            If RadioYouDao.Checked Then
                ' When the YouDao service is chosen, one of the two combo boxes must hold the
                ' language text from resource 2288.
                If ComboBox1.Text <> GetResourceString(2288) And ComboBox2.Text <> GetResourceString(2288) Then
                    MsgBox(GetResourceString(3298), MsgBoxStyle.Information, GetResourceString(3290))
                    Exit Sub
                End If
            End If
            If TypeName(ExcelTools.ExcelHelper.ExcelApp.Selection) <> GetResourceString(3388) Then
                MsgBox(GetResourceString(3402), MsgBoxStyle.Information, GetResourceString(3290))
                Exit Sub
            End If
            '选区
            Dim workSheet As Excel.Worksheet = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet) '当前工作表
            Dim rng As Excel.Range = CType(ExcelTools.ExcelHelper.ExcelApp.Selection, Excel.Range)
            ' Intersecting with `UsedRange` keeps whole-column selections from walking empty
            ' cells, and it yields Nothing when the selection lies outside the used area.
            rng = ExcelTools.ExcelHelper.ExcelApp.Intersect(workSheet.UsedRange, rng)
            If rng Is Nothing Then
                MsgBox("无单元格可翻译", MsgBoxStyle.Information, GetResourceString(3290))
                Exit Sub
            End If
            If IsSheetProtected(workSheet) Then
                MsgBox(GetResourceString(3464), MsgBoxStyle.Information, GetResourceString(3290))
                Exit Sub
            End If
            Dim iNum As Long = ExcelTools.ExcelHelper.CountRangeCells(rng) '选择区域包含的单元格的个数
            ' Above 10,000 cells the user must answer Yes to continue.
            If iNum > 10000 Then
                If MsgBox("选择的单元格个数达到 " & iNum, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Nothing) <> MsgBoxResult.Yes Then Exit Sub
            End If
            Dim AddressList As New List(Of String)()
            Dim oneLine As String = ""
            Dim cell As Excel.Range
            Dim cellAddress As String = ""
            Dim inputLine As Object = Nothing
            Dim t, temp As String
            ' Keys are the combo box display texts; an unknown text throws and ends in
            ' RestoreExcelState.
            t = _activeLanguages(Me.ComboBox1.Text)
            ' `t` and `temp` are the source and target language codes passed to each query.
            temp = _activeLanguages(Me.ComboBox2.Text)
            Dim writeRight As Boolean = RadioOutputRight.Checked
            Dim useYouDao As Boolean = RadioYouDao.Checked
            Dim useGoogle As Boolean = RadioGoogle.Checked
            SetControlsEnabled(True)
            ProgressBar1.Value = 0
            ProgressBar1.Maximum = CInt(iNum)
            ' Each run starts with an empty cookie container.
            _cookieContainer = New CookieContainer()
            ' The range is backed up before any cell is written.
            ExcelHelper.UndoRecord.BackupRange(rng, 0)
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            For Each cell In rng
                ProgressBar1.Value = ProgressBar1.Value + 1
                ' `DoEvents` lets the form repaint and handle clicks, which is how `_isBusy` can
                ' become true in the middle of the loop.
                Application.DoEvents()
                If _isBusy Then
                    ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                    Exit Sub
                End If
                If writeRight Then
                    cellAddress = cell.Address(False, False, Excel.XlReferenceStyle.xlA1)
                    ' In write-right mode, cells that already received output are skipped. For
                    ' example, if A1 and B1 are both selected, A1's translation goes to B1, and B1
                    ' is then passed over instead of being translated again.
                    If AddressList.Contains(cellAddress) Then Continue For
                End If
                If cell Is Nothing Then Continue For
                inputLine = cell.Value
                If ExcelTools.ExcelHelper.IsEmptyValue(inputLine) Then Continue For
                oneLine = Trim(CStr(inputLine))
                If oneLine <> "" Then oneLine = LTrim(oneLine)
                If useYouDao Then
                    ' Each provider that is enabled replaces `oneLine` with its own result.
                    oneLine = QueryTranslation(t, temp, oneLine)
                End If
                If useGoogle Then
                    oneLine = QueryTranslationFallback(t, temp, oneLine)
                End If
                ' In place, a failed or empty translation leaves the cell's text as it was.
                If oneLine = "" AndAlso Not writeRight Then Continue For
                If oneLine <> "" Then oneLine = RTrim(oneLine)
                If writeRight Then
                    ' The output goes one column to the right. An empty result is still written
                    ' there, which clears that cell.
                    cell = cell.Offset(0, 1)
                    AddressList.Add(cell.Address(False, False, Excel.XlReferenceStyle.xlA1))
                End If
                cell.Value = oneLine
            Next
            ' These Excel settings are restored only when the loop ends normally or is stopped
            ' early, not on an exception.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
            ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
            SetControlsEnabled(False)
            StartProcess(GetResourceString(3582))
            MsgBox(GetResourceString(3602), MsgBoxStyle.Information, GetResourceString(3290))
        Catch ex As Exception
            ' No message is shown here, so a failure such as an unknown language key ends silently
            ' once Excel's state has been restored.
            ExcelTools.ExcelHelper.RestoreExcelState()
        End Try
    End Sub

End Class
