' Resizes the row heights of the active Excel workbook, either by adding or subtracting a fixed
' number of points or by multiplying or dividing by a factor. Command1_Click checks the input and
' picks the target ranges from three radio options: the selection clipped to the used range, the
' used range of the active sheet, or the used range of every unprotected sheet. It then sums their
' row counts to size the progress bar and passes each range to SetRowHeight with screen updating
' off. SetRowHeight steps the progress bar and stops early once Form_Closing has set mbFormClosed.
' mbStaterun is True until Load ends, which keeps the change handlers from switching the mode
' radios while the form is being set up.
Imports Excel = Microsoft.Office.Interop.Excel
Public Class WorksheetToolForm
    Private mbFormClosed As Boolean = False, mbStaterun As Boolean = True
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        mbFormClosed = True
    End Sub
    '禁止[开始设置]按钮和进度栏
    Private Sub DisableCommandButton(Optional ByVal mbType As Boolean = False)
        GroupBox1.Enabled = Not (mbType)
        GroupBox2.Enabled = Not (mbType)
        GroupBox3.Enabled = Not (mbType)
        ProgressBar1.Visible = mbType
        Command1.Enabled = Not (mbType)
    End Sub
    Private Sub UserForm_Initialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
        mbStaterun = False
    End Sub

    Private Sub Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bExit.Click
        ' Hiding does not raise FormClosing, so mbFormClosed stays False and the form keeps its
        ' settings when it is shown again.
        Me.Hide()
    End Sub

    Private Sub bHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bHelp.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Dim myRange As Excel.Range
        Dim i As Integer
        Dim irowCount As Integer
        Dim mySht As Excel.Worksheet
        Try
            '---------------------------------------
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub
            mySht = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)
            myRange = mySht.UsedRange
            ' This check is on the active sheet in every mode; in sheet mode, other protected
            ' sheets are skipped further down instead.
            If mySht.ProtectContents = True Then
                MsgBox("当前工作表已保护，请先撤销工作表保护！", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If
            If RadioByBS.Checked = True Then
                If Val(TextBox1.Text) <= 0 Then
                    MsgBox("倍数必须大于0！", MsgBoxStyle.Information, "提示")
                    TextBox1.Focus()
                    Exit Sub
                End If
            End If
            If WorkbookRadio.Checked = True Then
                ' If the selection is not a cell range, for example a chart or shape, the click
                ' does nothing and shows no message.
                If TypeName(ExcelTools.ExcelHelper.ExcelApp.Selection) <> "Range" Then Exit Sub
                myRange = ExcelTools.ExcelHelper.ExcelApp.Intersect(CType(ExcelTools.ExcelHelper.ExcelApp.Selection, Excel.Range), myRange)
                If myRange Is Nothing Then
                    MsgBox("选定区域不在已使用区域内！", MsgBoxStyle.Information, "提示")
                    Exit Sub
                End If
            End If
            '---------------------------------------
            irowCount = 0
            If WorkbookRadio.Checked = True Then
                ' A multi-area selection is counted one area at a time, so a row shared by two
                ' areas counts twice here. This matches SetRowHeight, which steps the progress bar
                ' for every area row even when it skips the row.
                For i = 1 To myRange.Areas.Count
                    irowCount = irowCount + myRange.Areas(i).Rows.Count
                Next i
            End If
            If RangeRadio.Checked = True Then irowCount = myRange.Rows.Count
            If SheetRadio.Checked = True Then
                For Each mySht In ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.Worksheets
                    If mySht.ProtectContents = False Then irowCount = irowCount + mySht.UsedRange.Rows.Count
                Next
            End If
            '---------------------------------------
            Me.DisableCommandButton(True)
            ProgressBar1.Value = 0
            ProgressBar1.Maximum = irowCount
            ' Turning off screen updating speeds up the per-row COM calls. It is turned back on
            ' after the run, or inside SetRowHeight if the form is closed partway through.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            If WorkbookRadio.Checked = True OrElse RangeRadio.Checked = True Then SetRowHeight(myRange)
            If SheetRadio.Checked = True Then
                For Each mySht In ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.Worksheets
                    If mySht.ProtectContents = False Then SetRowHeight(mySht.UsedRange)
                Next
            End If
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            Me.DisableCommandButton(False)
            MsgBox("行高设置完成！", MsgBoxStyle.Information, "提示")
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' The new height is taken from each row's current height and clamped to 0–409. Value mode adds
    ''' NumericUpDown1 points, which are subtracted when RadioButton1 is off. Factor mode multiplies
    ''' by TextBox1, or divides by it when RadioButton1 is off.
    ''' </summary>
    Private Sub SetRowHeight(ByRef myRange As Excel.Range)
        Dim myEntireRow As Excel.Range
        Dim j As Integer, ic As Integer, JCi As Integer
        Dim ee As Decimal, RowStretchHeight As Decimal
        Dim kzs As Double
        Dim myArea As Excel.Range
        Dim mySht As Excel.Worksheet
        ' Areas of a multi-area selection can share rows; each row is changed only once.
        Dim doneRows As New HashSet(Of Integer)
        Try
            If myRange Is Nothing Then Exit Sub
            mySht = CType(myRange.Parent, Excel.Worksheet)
            myEntireRow = myRange.EntireRow
            ee = 0
            RowStretchHeight = 0
            If Radio1ByValue.Checked = True Then
                JCi = CInt(NumericUpDown1.Value)
                If RadioButton1.Checked = False Then JCi = -JCi
                ' In value mode, a 15-point row becomes 18 with a step of 3 and RadioButton1 on.
                ' With RadioButton1 off it becomes 12, and with a step of 20 and RadioButton1 off
                ' it is clamped to 0.
                For Each myArea In myEntireRow.Areas
                    ic = myArea.Rows.Count
                    For j = 1 To ic
                        ProgressBar1.Value += 1
                        ' Messages are pumped every 10 rows so the form stays responsive and a
                        ' close request can be seen; returning early leaves the rest of the rows
                        ' unchanged.
                        If ProgressBar1.Value Mod 10 = 0 Then
                            Application.DoEvents()
                            If mbFormClosed Then   '  窗体已关闭
                                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                                Exit Sub
                            End If
                        End If
                        ee = myArea.Rows(j).RowHeight
                        RowStretchHeight = ee + JCi
                        If RowStretchHeight < 0 Then RowStretchHeight = 0
                        If RowStretchHeight > 409 Then RowStretchHeight = 409
                        If doneRows.Add(myArea.Rows(j).Row) Then myArea.Rows(j).RowHeight = RowStretchHeight
                    Next
                Next
            Else
                kzs = Val(TextBox1.Text)
                ' In factor mode with a factor of 2 and RadioButton1 off, kzs becomes 0.5, so a
                ' 15-point row becomes 7.5.
                If RadioButton1.Checked = False Then kzs = 1 / kzs
                For Each myArea In myEntireRow.Areas
                    ic = myArea.Rows.Count
                    For j = 1 To ic
                        ProgressBar1.Value += 1
                        If ProgressBar1.Value Mod 10 = 0 Then
                            Application.DoEvents()
                            If mbFormClosed Then   '  窗体已关闭
                                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                                Exit Sub
                            End If
                        End If
                        ee = myArea.Rows(j).RowHeight
                        RowStretchHeight = ee * kzs
                        If RowStretchHeight < 0 Then RowStretchHeight = 0
                        If RowStretchHeight > 409 Then RowStretchHeight = 409
                        If doneRows.Add(myArea.Rows(j).Row) Then myArea.Rows(j).RowHeight = RowStretchHeight
                    Next
                Next
            End If
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' Editing a value selects the matching mode, but only after Load has cleared mbStaterun.
        If mbStaterun = False Then Radio1ByValue.Checked = True
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If mbStaterun = False Then RadioByBS.Checked = True
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim UrlFY As New ToolboxForm15
        UrlFY.Text = "EXCEL必备工具箱/标题与批注/查找表格标题行及查找图标注行.asp"
        ExcelTools.ExcelHelper.WriteSetting("请在打开的窗口中查看详细说明。", "提示")
        UrlFY.Show()
    End Sub
End Class
