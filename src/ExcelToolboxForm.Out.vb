' Out of the build: ExcelToolboxForm's jobs whose targets stand in no file under any name: the merge by
' headers (ReportOptions, ZCTIP, RunMacro, and the fields wbSource/wbTarget/rngHeader; it also stands
' behind the registration gate, SourceFolder), the Load that restores the saved tab and count
' (ExcelHelper.GetNameList) and the run that calls ProcessWorkbook. README names them.
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports ExcelTools

Partial Public Class ExcelToolboxForm

    ''' <summary>
    ''' Merges one sheet per chosen (file, sheet) pair into a new sheet inserted first in the active
    ''' workbook. Column A holds the file name, column B the sheet name, and from column C on one
    ''' column for each distinct header text met across all sources.
    ''' </summary>
    Private Sub ComboBox1_DropDownClosed(sender As Object, e As EventArgs)
        Dim sltWkst As Excel.Worksheet
        Dim fm As ReportOptions
        Dim startr As Integer
        Dim n As Integer
        Dim endr As Integer
        Dim blnFromEnd As Boolean
        Dim blnSameMult As Boolean
        Dim blnchkWJJ As Boolean
        Dim blnchkKH As Boolean
        Dim sltWkbk As String
        Dim sltWkbk2 As String
        Dim WKS合并 As Excel.Worksheet
        Dim sltFileName As String
        Dim strText As String
        Dim c As Object
        Dim a1 As List(Of String)
        Dim jishu1 As Dictionary(Of String, Integer)
        Dim jishu2 As Dictionary(Of String, Integer)
        Dim chklist As List(Of String)
        Dim lngLast_Begin As Integer
        Dim i行 As Integer
        Dim app As Excel.Application
        Dim lngLast_End As Integer
        Dim k As Integer
        Dim didi As Excel.Range
        Dim MaxRow As Integer
        Dim MaxCol As Integer
        Dim hasData As Boolean
        Dim d2 As Dictionary(Of Integer, Integer)
        Dim arrSource(,) As Object
        Dim arrTarget(,) As Object
        Dim rowCount As Integer
        Dim rowIndex As Integer
        Dim colIndex As Integer
        Dim WKS As Excel.Worksheet
        Dim colCount As Integer
        Dim targetRange As Excel.Range
        Dim cell As Excel.Range

        Try
            If ExcelTools.ExcelHelper.SourceFolder = "" Then RunMacro()
            If ExcelTools.ExcelHelper.SourceFolder = "" Then
                Me.Close()
                Call New ZCTIP().ShowDialog()
                Exit Sub
            End If
            If ExcelTools.ExcelHelper.SourceFolder = "" Then Exit Sub

            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                ExcelTools.ExcelHelper.ExcelApp.Workbooks.Add()
            End If
            ' Pairs are merged into the active workbook, and a protected structure blocks the
            ' sheet insert below.
            wbTarget = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook
            sltWkst = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
            If wbTarget.ProtectStructure Then
                MsgBox("", MsgBoxStyle.Critical, "")
                Exit Sub
            End If
            If sltWkst.UsedRange.Address(, , Excel.XlReferenceStyle.xlA1) = "" And KZ_Option2.Checked Then
                ExcelTools.ExcelHelper.ExcelApp.Cells(1, 1).Value = ""
            End If

            ' Entries and Keywords are read in pairs after the dialog, from index 1 up: entry k is
            ' a file path and keyword k is the sheet to take from it.
            ExcelTools.ExcelHelper.Entries = Nothing
            ExcelTools.ExcelHelper.Keywords = Nothing
            ExcelTools.ExcelHelper.State = Nothing

            fm = New ReportOptions
            fm.cWJJ.Checked = KzCheckBox.Checked
            fm.Czml.Checked = KZ_Czml.Checked
            fm.Option1_Checked = KZ_Option1.Checked
            fm.Option2_Checked = KZ_Option2.Checked
            ' SelectedCount is zeroed first, so a dialog that sets no count ends the run before
            ' anything is changed.
            SelectedCount = 0
            fm.ShowDialog()
            SelectedCount = fm.SelectedCount
            If SelectedCount = 0 Then Exit Sub

            ' startr is the header row in each source sheet. endr is either the last row to take
            ' or, when blnFromEnd, how far up from the sheet's last row to stop. n is the last row
            ' written on the merged sheet, and row 1 is left for the headers.
            startr = CInt(NumberOne.Text)
            n = 1
            endr = CInt(KZ_N2.Text)
            blnFromEnd = CBool(IIf(KZ_Combo1.Text = "", True, False))
            blnSameMult = KZ_Option1.Checked
            blnchkWJJ = KzChkCheckBox.Checked
            blnchkKH = KZ_ChkKH.Checked
            sltWkbk = ""
            sltWkbk2 = ""
            ' The merged sheet is added before the first sheet, so the source sheets keep their
            ' order.
            WKS合并 = wbTarget.Sheets.Add(wbTarget.Sheets(1))
            sltFileName = ""
            strText = ""
            c = Nothing
            a1 = New List(Of String)
            jishu1 = New Dictionary(Of String, Integer)
            jishu2 = New Dictionary(Of String, Integer)
            ' Workbooks already open when the run starts are neither opened nor closed by it.
            chklist = ExcelTools.ExcelHelper.GetWorkbookNames()

            ' jishu1 holds how often each file occurs in the whole list, so that a file opened
            ' here can be closed after its last use (see below).
            lngLast_Begin = UBound(ExcelTools.ExcelHelper.Entries)
            For i行 = 1 To lngLast_Begin
                sltFileName = ExcelTools.ExcelHelper.Entries(i行)
                If Not jishu1.Keys.Contains(sltFileName) Then
                    jishu1(sltFileName) = 1
                Else
                    jishu1(sltFileName) += 1
                End If
            Next

            app = ExcelTools.ExcelHelper.ExcelApp
            ' Screen updates and link prompts stay off until the end, the close check, or the
            ' catch block turns them back on.
            app.ScreenUpdating = False
            app.AskToUpdateLinks = False
            SetKzRunningState(True)
            KZ_ProgressBar1.Value = 0
            KZ_ProgressBar1.Maximum = UBound(ExcelTools.ExcelHelper.Keywords)

            lngLast_End = UBound(ExcelTools.ExcelHelper.Keywords)
            For k = 1 To lngLast_End
                KZ_ProgressBar1.Value += 1
                ' DoEvents lets a close request land during the loop; when _isClosing is set, the
                ' run stops with the rows merged so far left on the new sheet.
                Application.DoEvents()
                If _isClosing Then
                    ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                    Exit Sub
                End If

                sltFileName = ExcelTools.ExcelHelper.Entries(k)
                If blnSameMult Then
                    wbSource = wbTarget
                ElseIf chklist.Contains(ExcelTools.ExcelHelper.GetLastPathSegment(sltFileName)) Then
                    wbSource = ExcelTools.ExcelHelper.ExcelApp.Workbooks(GetName(sltFileName))
                Else
                    ' jishu2 counts the uses processed so far, so the file is opened only the
                    ' first time it appears; later uses take it from the open workbooks, as
                    ' another file may have been used in between.
                    If jishu2.Keys.Contains(sltFileName) Then
                        jishu2(sltFileName) += 1
                        wbSource = ExcelTools.ExcelHelper.ExcelApp.Workbooks(GetName(sltFileName))
                    Else
                        jishu2(sltFileName) = 1
                        ' Opening a workbook brings Excel to the front, and the TopMost toggle
                        ' brings the form back above it.
                        wbSource = ExcelTools.ExcelHelper.ExcelApp.Workbooks.Open(sltFileName, False)
                        Me.TopMost = True
                        Me.Activate()
                        Me.TopMost = False
                    End If
                End If

                sltWkst = wbSource.Sheets(ExcelTools.ExcelHelper.Keywords(k))
                ' The file is named by its full path when the checkbox is set, otherwise by its
                ' last path segment.
                sltWkbk = CStr(IIf(blnchkWJJ, sltFileName, ExcelTools.ExcelHelper.GetLastPathSegment(sltFileName)))
                sltWkbk2 = ExcelTools.ExcelHelper.Keywords(k)
                didi = Nothing
                MaxRow = ExcelTools.ExcelHelper.GetLastRow(sltWkst, 0)
                MaxCol = 0
                hasData = False
                d2 = New Dictionary(Of Integer, Integer)

                ' With blnFromEnd, a last row of 100 and endr 3 give MaxRow 98. Without it, endr
                ' only caps the last row, so 3 against 100 gives 3.
                If blnFromEnd Then
                    MaxRow = MaxRow - endr + 1
                ElseIf endr < MaxRow Then
                    MaxRow = endr
                End If

                ' A sheet needs at least one row below the header, and some used cells in the
                ' header row, to count as having data.
                If MaxRow > startr Then
                    didi = app.Intersect(sltWkst.UsedRange, sltWkst.Rows(startr))
                    If didi IsNot Nothing Then hasData = True
                End If

                If hasData Then
                    For Each cell In didi
                        c = cell.Value
                        If c IsNot Nothing Then
                            If Not ExcelTools.ExcelHelper.IsEmptyValue(c) Then
                                strText = CStr(c)
                                ' a1 keeps each header text once, in the order first met across
                                ' all sheets, so equal headers on different sheets fill the same
                                ' merged column.
                                If Not a1.Contains(strText) Then a1.Add(strText)
                                ' d2 maps a source column to its merged column. The header's
                                ' zero-based index in a1 gives +1 to become one-based, then +2 to
                                ' skip the name columns A and B, so the first header lands in
                                ' column 3.
                                d2(cell.Column) = a1.IndexOf(strText) + 1 + 2
                            End If
                        End If
                    Next
                    If d2.Keys.Count > 0 Then
                        ' MaxCol is the key inserted last, which, as the header cells are walked
                        ' left to right, is the rightmost column with a header.
                        MaxCol = d2.Keys(d2.Keys.Count - 1)
                    Else
                        hasData = False
                    End If
                End If

                If hasData Then
                    ' The block runs from the first header cell to (MaxRow, MaxCol), and its first
                    ' array row is the header row itself.
                    didi = sltWkst.Range(didi.Cells(1), sltWkst.Cells(MaxRow, MaxCol))
                    arrSource = didi.Value
                    ' The target covers only the data rows. With n = 1 and a block of 5 rows
                    ' (header plus 4), it spans merged rows 2 to 5, columns 1 to a1.Count + 2.
                    targetRange = WKS合并.Range(WKS合并.Cells(n + 1, 1), WKS合并.Cells(n + UBound(arrSource, 1) - 1, a1.Count + 2))
                    arrTarget = Nothing
                    ' A one-cell range's Value is a single value, not an array, so a small array
                    ' is made up for it and only its (1, 1) slot is written back below.
                    If targetRange.Rows.Count = 1 AndAlso targetRange.Columns.Count = 1 Then
                        ReDim arrTarget(1, 1)
                    Else
                        arrTarget = targetRange.Value
                    End If

                    rowCount = UBound(arrSource, 1)
                    For rowIndex = 2 To rowCount
                        ' Source row 2 (the first data row) goes to target row 1, which is merged
                        ' row n + 1.
                        arrTarget(rowIndex - 1, 1) = sltWkbk
                        arrTarget(rowIndex - 1, 2) = sltWkbk2
                        colCount = UBound(arrSource, 2)
                        For colIndex = 1 To colCount
                            ' Columns with an empty header have no entry in d2 and are dropped.
                            ' didi.Column + colIndex - 1 turns the array column back into the
                            ' sheet column that d2 is keyed by.
                            If d2.Keys.Contains(didi.Column + colIndex - 1) Then
                                arrTarget(rowIndex - 1, d2(didi.Column + colIndex - 1)) = ExcelTools.ExcelHelper.ConvertCellValue(arrSource(rowIndex, colIndex), True)
                            End If
                        Next
                    Next

                    If targetRange.Rows.Count = 1 AndAlso targetRange.Columns.Count = 1 Then
                        targetRange.Value = arrTarget(1, 1)
                    Else
                        targetRange.Value = arrTarget
                    End If
                    targetRange.Value = arrTarget
                    ' n moves past the data rows just written, which is every row but the header.
                    n = n + UBound(arrSource, 1) - 1
                Else
                    ' A sheet without data still gets one row carrying its file and sheet names.
                    n = n + 1
                    WKS合并.Cells(n, 1).Value = sltWkbk
                    WKS合并.Cells(n, 2).Value = sltWkbk2
                End If

                ' When the box is checked, a blank row is left between blocks.
                If blnchkKH Then n = n + 1

                ' A file opened by this run is closed once jishu2 reaches jishu1, which is its
                ' last use in the list; close(False) discards any changes.
                If Not chklist.Contains(GetName(sltFileName)) Then
                    If jishu2(sltFileName) = jishu1(sltFileName) Then
                        wbSource.Close(False)
                    End If
                End If
            Next

            WKS = WKS合并
            ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.DisplayGridlines = False
            WKS.Rows.RowHeight = 22
            If a1.Count > 0 Then
                ' Borders are drawn over rows 1 to n, from column A through the last header
                ' column.
                rngHeader = WKS.Range(WKS.Cells(1), WKS.Cells(n, a1.Count + 2))
                rngHeader.Borders.LineStyle = Excel.XlLineStyle.xlContinuous
                WKS.Cells(1).Value = ""
                WKS.Cells(2).Value = ""
            End If
            ' The distinct headers go across row 1 from column C, in a1 order.
            WKS.Range(WKS.Cells(1, 3), WKS.Cells(1, a1.Count + 2)).Value = a1.ToArray()
            WKS.Rows(1).HorizontalAlignment = XlConstants.xlCenter
            WKS.Rows(1).Font.Bold = True
            ' Splitting at row 1 and freezing keeps the header row in view while scrolling.
            ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.SplitRow = 1
            ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.FreezePanes = True
            WKS.Columns.AutoFit()
            ' A rename that Excel refuses is ignored, and the sheet keeps the name Excel gave it.
            Try
                WKS.Name = ""
            Catch ex As Exception
            End Try
            WKS = Nothing

            app.ScreenUpdating = True
            app.AskToUpdateLinks = True
            SetKzRunningState(False)
            app = Nothing

            Me.Close()
            MsgBox("", MsgBoxStyle.Information, "")
            WKS合并.Activate()
        Catch ex As Exception
            ' On any error, Excel's screen updating and link prompts are turned back on and the
            ' form leaves its running state before the error is shown.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
            SetKzRunningState(False)
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' On Load, places the form and restores the saved tab (D6) and start row (D5). Text that is
    ''' not a number throws here and is reported by MsgErr.
    ''' </summary>
    Private Sub ProcessComboData(sender As Object, e As EventArgs)
        Try
            Me.Location = ExcelHelper.GetFormLocation(Me)
            Dim List As String
            ' The setting is read as a Double, then made an Integer, so "2" selects the third tab.
            TabControl1.SelectedIndex = CInt(CDbl(ExcelHelper.ReadSetting("配置表!D6")))
            Call ExcelHelper.GetNameList(True).Split(","c)
            CG_Combo1.SelectedIndex = 0
            KZ_Combo1.SelectedIndex = 0
            List = ExcelHelper.ReadSetting("配置表!D5")
            ' The saved start row is applied only when it is above 0; otherwise the control keeps
            ' its current value.
            If CDbl(List) > 0 Then NumberOne.Value = CDec(CDbl(List))
            _isPaused = False
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' Hands the whole form to ProcessWorkbook.
    ''' </summary>
    Private Sub SaveSettings(sender As Object, e As EventArgs)
        ProcessWorkbook(Me)
    End Sub
End Class
