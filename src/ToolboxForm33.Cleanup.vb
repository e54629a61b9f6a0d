' Cleans bloat out of Excel workbooks, choosing the job by the selected tab of TabControl1. Tab 0
' works on the active workbook in place: it refuses protected sheets, asks for confirmation, turns
' off ScreenUpdating and DisplayAlerts, and can delete custom styles. It then goes sheet by sheet
' to unhide it, delete shapes, and trim trailing empty rows and columns. Tab 1 rewrites a chosen
' file on disk as a zip archive, and tab 2 hands off to 批量文档减肥. During long loops the handler
' pumps messages and checks the shared _isClosing flag, putting the Excel settings back before it
' returns, while stepInfo keeps the current step for the error report.
Partial Public Class ToolboxForm33
    Inherits System.Windows.Forms.Form

    Private Sub RunCleanupClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim XLAPP As Microsoft.Office.Interop.Excel.Application
        Dim XLBOOK As Microsoft.Office.Interop.Excel.Workbook
        Dim XLSHEET As Microsoft.Office.Interop.Excel.Worksheet
        Dim stepInfo As String
        Dim delInvisible As Boolean
        Dim delAllPic As Boolean
        Dim finished As Boolean
        Dim shapesProcessed As Boolean
        Dim protectedCount As Integer
        Dim firstProtectedSheet As String
        Dim hiddenCount As Integer
        Dim firstHiddenSheet As String
        Dim hiddenInfo As String
        Dim styleCounter As Integer
        Dim styleErrors As Integer
        Dim resultMsg As String
        Dim i As Integer
        Dim r As Integer
        Dim c As Integer
        Dim rowCount As Integer
        Dim colCount As Integer
        Dim lastRow As Integer
        Dim lastCol As Integer
        Dim aShape As Microsoft.Office.Interop.Excel.Shape
        Dim shp As Microsoft.Office.Interop.Excel.Shape
        Dim topLeftCells As Microsoft.Office.Interop.Excel.Range
        Dim topLeft As Microsoft.Office.Interop.Excel.Range
        Dim bottomRight As Microsoft.Office.Interop.Excel.Range
        Dim removeShape As Boolean
        Dim allHidden As Boolean
        Dim fileName As String
        Dim lastFolder As String
        Dim picker As Microsoft.Office.Core.FileDialog

        ' The three tab branches are separate If blocks tested one after another, not an If/ElseIf
        ' chain.
        If Me.TabControl1.SelectedIndex = 0 Then
            finished = False
            shapesProcessed = False
            ' Both checkbox states are read once here, so toggling them while DoEvents runs below
            ' does not change the current run.
            delInvisible = Me.ZC_BKJ.Checked
            delAllPic = Me.ZH_DelAllPic.Checked
            stepInfo = ""
            Try
                XLAPP = ExcelTools.ExcelHelper.ExcelApp
                ' With no open workbook the handler returns before any Excel setting is touched.
                If XLAPP.Workbooks.Count = 0 Then
                    Return
                End If
                XLBOOK = XLAPP.ActiveWorkbook

                '检测保护状态
                protectedCount = 0
                firstProtectedSheet = ""
                ' Sheets items are late-bound Objects, which may include chart sheets, so the flag
                ' and the sheet name are read through CallByName using property names from
                ' resources.
                For i = 1 To XLBOOK.Sheets.Count
                    If CBool(CallByName(XLBOOK.Sheets(i), ResourceLoader.StringResources.GetString(45514), CallType.Get)) Then
                        protectedCount = protectedCount + 1
                        If firstProtectedSheet = "" Then
                            firstProtectedSheet = CStr(CallByName(XLBOOK.Sheets(i), CStr(GetText(11956)), CallType.Get))
                        End If
                    End If
                Next

                ' If any sheet has the flag set, the run stops before anything is changed, and the
                ' message gives the first such sheet and the total.
                If protectedCount > 0 Then
                    Me.Refresh()
                    MsgBox(ResourceLoader.StringResources.GetString(92976) & firstProtectedSheet & CStr(GetText(92990)) & protectedCount & CStr(GetText(92998)), MsgBoxStyle.Information, GetText(3290))
                    Return
                End If

                hiddenCount = 0
                firstHiddenSheet = ""
                ' Hidden sheets are counted only when the workbook structure is protected, because
                ' those sheets cannot be made visible in the sheet loop; the count is used only in
                ' the confirmation text.
                If XLBOOK.ProtectStructure Then
                    For i = 1 To XLBOOK.Sheets.Count
                        If CallByName(XLBOOK.Sheets(i), CStr(GetText(54004)), CallType.Get) <> Microsoft.Office.Interop.Excel.XlSheetVisibility.xlSheetVisible Then
                            hiddenCount = hiddenCount + 1
                            If firstHiddenSheet = "" Then
                                firstHiddenSheet = CStr(CallByName(XLBOOK.Sheets(i), CStr(GetText(11956)), CallType.Get))
                            End If
                        End If
                    Next
                End If

                hiddenInfo = ""
                If hiddenCount > 0 Then
                    hiddenInfo = ResourceLoader.StringResources.GetString(93068) & firstHiddenSheet & ResourceLoader.StringResources.GetString(92990) & hiddenCount & ResourceLoader.StringResources.GetString(93116)
                End If

                ' Answering No leaves the workbook untouched; past this point ScreenUpdating and
                ' DisplayAlerts are off, and each exit path below turns them back on.
                If MsgBox(ResourceLoader.StringResources.GetString(93178) & hiddenInfo, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, ResourceLoader.StringResources.GetString(3290)) = MsgBoxResult.No Then
                    Return
                End If

                XLAPP.ScreenUpdating = False
                XLAPP.DisplayAlerts = False
                ' Paired with the SetOptionsEnabled(False) calls after the sheet loop and in the
                ' Catch block.
                SetOptionsEnabled(True)
                styleCounter = 0
                styleErrors = 0

                '删除自定义的样式
                If Me.ZC_SCstytle.Checked Then
                    '重置进度条
                    Me.ZC_ProgressBar1.Value = 0
                    Me.ZC_ProgressBar1.Maximum = XLBOOK.Styles.Count
                    ' Styles are visited from the last index down to 1, so deleting one does not
                    ' shift the indices still to be visited; styleCounter runs 1 to Count and
                    ' drives the progress bar.
                    For i = XLAPP.ActiveWorkbook.Styles.Count To 1 Step -1
                        styleCounter = styleCounter + 1
                        Me.ZC_ProgressBar1.Value = styleCounter
                        stepInfo = ""
                        ' Built-in styles are skipped, and a failed delete only increments
                        ' styleErrors, which the final message reports.
                        If Not XLBOOK.Styles(i).BuiltIn Then
                            Try
                                XLBOOK.Styles(i).Delete()
                            Catch ex As System.Exception
                                styleErrors = styleErrors + 1
                            End Try
                        End If
                        ' UI updates and the close check happen every 20 styles; with 45 styles
                        ' they happen at 20 and 40 only.
                        If Me.ZC_ProgressBar1.Value Mod 20 = 0 Then
                            Application.DoEvents()
                            If _isClosing Then
                                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                                ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                                Return
                            End If
                            Me.ZC_tGZB.Text = CStr(GetText(10836)) & styleCounter & ResourceLoader.StringResources.GetString(93224)
                        End If
                    Next
                End If

                '重置进度条
                Me.ZC_ProgressBar1.Value = 0
                ' XLAPP.Worksheets holds only the worksheets of the active workbook, so chart
                ' sheets counted in the protection scan are not visited here.
                Me.ZC_ProgressBar1.Maximum = XLAPP.Worksheets.Count
                removeShape = False

                For Each XLSHEET In XLAPP.Worksheets
                    Me.ZC_tGZB.Text = XLSHEET.Name
                    Me.ZC_ProgressBar1.Value += 1
                    ' Show and DoEvents keep the form responsive each sheet; if the form is
                    ' closing, Excel's settings are restored before returning.
                    Me.Show()
                    stepInfo = CStr(GetText(93246)) & XLSHEET.Name & ResourceLoader.StringResources.GetString(93256)
                    Application.DoEvents()
                    If _isClosing Then
                        ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                        ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                        Return
                    End If

                    ' Hidden sheets are made visible unless the structure is protected; a sheet
                    ' left hidden later skips the empty-sheet test and goes straight to trimming.
                    If XLSHEET.Visible <> Microsoft.Office.Interop.Excel.XlSheetVisibility.xlSheetVisible Then
                        If Not XLBOOK.ProtectStructure Then
                            XLSHEET.Visible = Microsoft.Office.Interop.Excel.XlSheetVisibility.xlSheetVisible
                        End If
                    End If

                    '删除所有对象
                    If delAllPic Then
                        Me.ZC_ProgressBar2.Visible = True
                        Me.ZC_ProgressBar2.Value = 0
                        Me.ZC_ProgressBar2.Maximum = XLSHEET.Shapes.Count
                        ' Every shape except comments is deleted, and a failure on one shape is
                        ' ignored so the rest are still tried.
                        For Each aShape In XLSHEET.Shapes
                            stepInfo = ResourceLoader.StringResources.GetString(93284) & XLSHEET.Name & CStr(GetText(93296)) & aShape.Name & ResourceLoader.StringResources.GetString(93314)
                            Me.ZC_ProgressBar2.Value += 1
                            Application.DoEvents()
                            If _isClosing Then
                                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                                ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                                Return
                            End If
                            If aShape.Type <> Microsoft.Office.Core.MsoShapeType.msoComment Then
                                Try
                                    aShape.Delete()
                                Catch ex As System.Exception
                                End Try
                            End If
                        Next
                        Me.ZC_ProgressBar2.Visible = False
                    End If

                    '删除不可见的对象
                    topLeftCells = Nothing
                    If delInvisible Then
                        Me.ZC_ProgressBar2.Visible = True
                        Me.ZC_ProgressBar2.Value = 0
                        Me.ZC_ProgressBar2.Maximum = XLSHEET.Shapes.Count
                        ' Shapes are walked from the last zero-based index to the first through
                        ' LINQ over the collection, so a deletion does not move shapes not yet
                        ' visited.
                        For i = XLSHEET.Shapes.Count - 1 To 0 Step -1
                            shp = CType(XLSHEET.Shapes.Cast(Of Object)().ElementAtOrDefault(i), Microsoft.Office.Interop.Excel.Shape)
                            stepInfo = ResourceLoader.StringResources.GetString(93284) & XLSHEET.Name & ResourceLoader.StringResources.GetString(93296) & shp.Name & CStr(GetText(93314))
                            Me.ZC_ProgressBar2.Value += 1
                            Application.DoEvents()
                            If _isClosing Then
                                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                                ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                                Return
                            End If
                            ' shapesProcessed becomes True once any shape is visited on any sheet
                            ' and adds a note to the final message; topLeftCells collects the
                            ' union of the shapes' top-left cells.
                            shapesProcessed = True
                            If topLeftCells Is Nothing Then
                                topLeftCells = shp.TopLeftCell
                            Else
                                topLeftCells = ExcelTools.ExcelHelper.ExcelApp.Union(topLeftCells, shp.TopLeftCell)
                            End If
                            removeShape = False
                            If shp.Type <> Microsoft.Office.Core.MsoShapeType.msoComment Then
                                ' A non-comment shape is removed when it is itself not visible, or
                                ' when it moves and sizes with cells and its whole row span or
                                ' whole column span reports True for the property named by
                                ' resource 10732.
                                If shp.Visible = Microsoft.Office.Core.MsoTriState.msoFalse Then
                                    removeShape = True
                                End If
                                If shp.Placement = Microsoft.Office.Interop.Excel.XlPlacement.xlMoveAndSize Then
                                    topLeft = shp.TopLeftCell
                                    bottomRight = shp.BottomRightCell
                                    allHidden = True
                                    ' Example: a shape spanning rows 3 to 5 is marked for removal
                                    ' if rows 3, 4 and 5 all report True; if row 4 reports False,
                                    ' its columns are checked the same way instead.
                                    For r = topLeft.Row To bottomRight.Row
                                        If CallByName(XLSHEET.Rows(r), ResourceLoader.StringResources.GetString(10732), CallType.Get) = False Then
                                            allHidden = False
                                            Exit For
                                        End If
                                    Next
                                    If Not allHidden Then
                                        allHidden = True
                                        For c = topLeft.Column To bottomRight.Column
                                            If CallByName(XLSHEET.Columns(c), CStr(GetText(10732)), CallType.Get) = False Then
                                                allHidden = False
                                                Exit For
                                            End If
                                        Next
                                    End If
                                    If allHidden Then
                                        removeShape = True
                                    End If
                                End If
                                If removeShape Then
                                    Try
                                        shp.Delete()
                                    Catch ex As System.Exception
                                    End Try
                                End If
                            End If
                        Next
                        Me.ZC_ProgressBar2.Visible = False
                    End If

                    stepInfo = CStr(GetText(93246)) & XLSHEET.Name & ResourceLoader.StringResources.GetString(93256)
                    ' A visible sheet whose cells hold no values at all (CountA of 0) has all its
                    ' rows deleted and skips the row and column trimming.
                    If XLSHEET.Visible = Microsoft.Office.Interop.Excel.XlSheetVisibility.xlSheetVisible Then
                        If XLAPP.WorksheetFunction.CountA(XLSHEET.Cells) = 0 Then
                            XLSHEET.Rows.Delete()
                            Continue For
                        End If
                    End If

                    ' rowCount and colCount are the full grid size of the sheet, the upper ends of
                    ' the ranges deleted below.
                    rowCount = XLSHEET.Cells.Rows.Count
                    colCount = XLSHEET.Cells.Columns.Count
                    stepInfo = CStr(GetText(93246)) & XLSHEET.Name & ResourceLoader.StringResources.GetString(93332)
                    ' GetLastRow gives the starting point for an upward scan to the last row
                    ' holding any value; if no row has values, lastRow keeps the value from
                    ' GetLastRow.
                    lastRow = ExcelTools.ExcelHelper.GetLastRow(XLSHEET, 0)

                    '删除空格行
                    For i = lastRow To 1 Step -1
                        If ExcelTools.ExcelHelper.ExcelApp.WorksheetFunction.CountA(XLSHEET.Rows(i)) > 0 Then
                            lastRow = i
                            Exit For
                        End If
                    Next
                    stepInfo = ResourceLoader.StringResources.GetString(93246) & XLSHEET.Name & ResourceLoader.StringResources.GetString(93392)
                    ' Example: with GetLastRow at 120 and data last in row 100, rows 101 to
                    ' rowCount are deleted through a late-bound call, with the range text joined
                    ' by a resource separator.
                    If lastRow + 1 <= rowCount Then
                        CallByName(XLSHEET.Rows((lastRow + 1) & ResourceLoader.StringResources.GetString(12522) & rowCount), ResourceLoader.StringResources.GetString(53062), CallType.Method)
                    End If

                    '删除空白列
                    stepInfo = ResourceLoader.StringResources.GetString(93246) & XLSHEET.Name & ResourceLoader.StringResources.GetString(93450)
                    lastCol = ExcelTools.ExcelHelper.GetLastColumn(XLSHEET)
                    ' The same upward scan as for rows, starting at the column given by
                    ' GetLastColumn.
                    For i = lastCol To 1 Step -1
                        ' A column with any value stops the scan, and columns lastCol+1 to
                        ' colCount are then deleted through the first-row cells' EntireColumn.
                        If ExcelTools.ExcelHelper.ExcelApp.WorksheetFunction.CountA(XLSHEET.Columns(i)) > 0 Then
                            lastCol = i
                            Exit For
                        End If
                    Next
                    stepInfo = CStr(GetText(93246)) & XLSHEET.Name & ResourceLoader.StringResources.GetString(93510)
                    If lastCol + 1 <= colCount Then
                        XLSHEET.Range(XLSHEET.Cells(1, lastCol + 1), XLSHEET.Cells(1, colCount)).EntireColumn.Delete()
                    End If
                Next

                ' This cleanup runs only on the normal path; the Catch block repeats it for
                ' failures.
                SetOptionsEnabled(False)
                Me.ZC_ProgressBar2.Visible = False
                '还原界面刷新
                XLAPP.DisplayAlerts = True
                XLAPP.ScreenUpdating = True

                ' The summary starts from a base text, adds the failed style count when nonzero,
                ' and adds a shape note when any shape was visited.
                resultMsg = CStr(GetText(93568))
                If styleErrors > 0 Then
                    resultMsg = resultMsg & CStr(GetText(93700)) & styleErrors & ResourceLoader.StringResources.GetString(93714)
                End If
                If shapesProcessed Then
                    resultMsg = resultMsg & ResourceLoader.StringResources.GetString(93746)
                End If
                Me.Refresh()
                MsgBox(resultMsg, MsgBoxStyle.Information, GetText(3290))
                ' finished is set only after the summary is shown, so the Catch block's step
                ' report appears only for failures before that point.
                finished = True
                XLAPP = Nothing

            Catch ex As System.Exception
                SetOptionsEnabled(False)
                Me.ZC_ProgressBar2.Visible = False
                ' Err is filled from the caught exception; for error 1004 the message includes
                ' stepInfo, the last step recorded, and any other error goes to MsgErr; both paths
                ' restore Excel's settings.
                If Err.Number = 1004 Then
                    ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                    If Not finished Then
                        MsgBox(ResourceLoader.StringResources.GetString(94006) & stepInfo & ResourceLoader.StringResources.GetString(94056) & Err.Number & ResourceLoader.StringResources.GetString(23472) & Err.Description & ResourceLoader.StringResources.GetString(10830), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    End If
                Else
                    ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelTools.ExcelHelper.MsgErr()
                End If
            End Try
        End If

        If Me.TabControl1.SelectedIndex = 1 Then
            Try
                fileName = ""
                ' The picker starts in the folder saved under the resource-named setting when that
                ' folder still exists, and the chosen file's folder is written back for next time.
                lastFolder = CStr(ExcelTools.ExcelHelper.ReadSetting(ResourceLoader.StringResources.GetString(19518)))
                picker = ExcelTools.ExcelHelper.ExcelApp.FileDialog(Microsoft.Office.Core.MsoFileDialogType.msoFileDialogFilePicker)
                If My.Computer.FileSystem.DirectoryExists(lastFolder) Then
                    picker.InitialFileName = lastFolder
                End If
                picker.Filters.Add(CStr(GetText(94078)), CStr(GetText(94106)), 1)
                ' The form is hidden while Excel's file dialog is open and shown again afterwards;
                ' cancelling leaves SelectedItems empty and returns.
                Me.Hide()
                picker.Show()
                Me.Show()
                If picker.SelectedItems.Count = 0 Then
                    Return
                End If
                fileName = picker.SelectedItems.Item(1)
                ExcelTools.ExcelHelper.WriteSetting(CStr(GetText(19518)), CStr(ExcelTools.ExcelHelper.GetDirectoryPath(picker.SelectedItems.Item(1))))
                picker = Nothing

                ' The file is changed only if the user answers Yes.
                If MsgBox(CStr(GetText(94150)) & CStr(ExcelTools.ExcelHelper.GetLastPathSegment(fileName)) & ResourceLoader.StringResources.GetString(94164), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, ResourceLoader.StringResources.GetString(3290)) <> MsgBoxResult.Yes Then
                    Return
                End If

                ' The chosen file is opened as a zip archive with the system default encoding for
                ' entry names, and the entries matching the resource-held selection pattern are
                ' removed before it is saved in place.
                Dim zip As New Ionic.Zip.ZipFile(fileName, System.Text.Encoding.Default)
                zip.RemoveSelectedEntries(ResourceLoader.StringResources.GetString(15404))
                zip.Save()
                zip.Dispose()

                Me.Refresh()
                MsgBox(ResourceLoader.StringResources.GetString(94190) & ExcelTools.ExcelHelper.GetLastPathSegment(fileName) & ResourceLoader.StringResources.GetString(94206), MsgBoxStyle.Information, GetText(3290))
            Catch ex As System.Exception
                ' Any failure in the picker, the prompt or the zip rewrite is reported through
                ' MsgErr.
                ExcelTools.ExcelHelper.MsgErr()
            End Try
        End If

        ' Tab 2's whole job is done by 批量文档减肥.
        If Me.TabControl1.SelectedIndex = 2 Then
            批量文档减肥()
        End If
    End Sub

End Class
