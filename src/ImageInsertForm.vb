' Inserts one chosen picture at one chosen cell address in many Excel workbooks. Button5 loads the
' picture into PictureBox1 and keeps its path in the Tag, and Button4 stores a cell address picked
' through Excel's InputBox. Button1 then has ExcelHelper collect the file paths into
' ExcelHelper.State and opens each workbook, or reuses it if it is already open. It picks target
' sheets by one of three radio modes and calls 导入图片 for each, which sizes the picture from its
' pixel size and the screen DPI. Closing the form sets the XcQx flag, which the loop checks to
' stop early.
Imports Microsoft.Office.Interop
Imports Office = Microsoft.Office.Core
Imports Microsoft.Win32
Imports ExcelTools

Public Class ImageInsertForm
    ''' <summary>
    ''' Set only by the FormClosing handler, so closing the form during a run stops the loop at its
    ''' next file.
    ''' </summary>
    Private XcQx As Boolean = False
    Private Sub 窗口关闭(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        XcQx = True
    End Sub
    ''' <summary>
    ''' True locks the input groups and the run and picture buttons and shows the progress bar;
    ''' calling it with no argument unlocks them and hides the bar again.
    ''' </summary>
    Private Sub Win7Ctr(Optional ByVal XZ As Boolean = False)
        With Me
            .GroupBox1.Enabled = Not XZ
            .GroupBox2.Enabled = Not XZ
            .GroupBox3.Enabled = Not XZ
            .GroupBox4.Enabled = Not XZ
            .Button5.Enabled = Not XZ
            .ProgressBar1.Visible = XZ
            .Button1.Enabled = Not XZ
        End With
    End Sub
    Private Sub Win7_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Owner = ExcelHelper.GetOwnerForm(Me)
    End Sub

    Private Sub 退出(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub 保存设置(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click
        ExcelHelper.SaveSettings(Me)
    End Sub

    ''' <summary>
    ''' The scale option only makes sense when a folder is chosen, and it goes to CollectFiles as
    ''' its second argument.
    ''' </summary>
    Private Sub AutoChange_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RadioFold.CheckedChanged, Radiofiles.CheckedChanged
        If RadioFold.Checked = True Then
            ScaleCheckBox.Enabled = True
        Else
            ScaleCheckBox.Enabled = False
        End If
    End Sub

    Private Sub 启用循环(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
        Dim i As Integer
        Dim SSBook As Excel.Workbook
        Dim ZB As Boolean
        Dim PHR As Excel.Range
        Dim Rr As Integer
        Dim z As Integer
        Dim JsC As String, 信息 As String
        Dim 当前表 As Excel.Worksheet
        Dim TPM As String
        Dim 图片名 As String
        Dim 符合 As Boolean
        Dim App As Excel.Application
        Dim Li As List(Of String)
        Try
            ' SheetNameTextBox holds the target cell address, such as "B3", filled in by 选取文件夹.
            If Me.SheetNameTextBox.Text = "" Then
                MsgBox("请选择一个空白单元格", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If

            ' Mode 3 picks sheets by name, so it cannot run without a pattern.
            If FitWidthRadio3.Checked = True Then
                If PatternTextBox.Text = "" Then
                    MsgBox("请输入目标工作表名称", MsgBoxStyle.Information, "提示")
                    PatternTextBox.Focus()
                    Exit Sub
                End If
            End If

            If PictureBox1.Image Is Nothing Then
                MsgBox("请先选择要插入的图片", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If

            图片名 = CStr(PictureBox1.Tag)

            ' Afterwards State is either Boolean False when the selection was cancelled, or an
            ' array whose file paths start at index 1.
            ExcelHelper.CollectFiles(RadioFold.Checked, ScaleCheckBox.Checked, True, "", "Excel文件", "*.xls*")

            If TypeName(ExcelHelper.State) = "Boolean" Then
                If ExcelHelper.State = False Then
                    Me.Show()
                    Exit Sub
                End If
            End If

            ' An upper bound of 0 means the array holds no paths at index 1 or above, so there is
            ' nothing to process.
            If ExcelHelper.State Is Nothing OrElse UBound(ExcelHelper.State) = 0 Then
                MsgBox("没有找到符合条件的文件", MsgBoxStyle.Information, "提示")
                Me.Show()
                Exit Sub
            End If

            当前表 = ExcelHelper.ExcelApp.ActiveSheet
            ExcelHelper.IsSheetBlank(当前表, True)

            App = ExcelHelper.ExcelApp

            ' Workbooks that are already open are used in place and are never closed by the loop.
            Li = ExcelHelper.GetWorkbookNames()

            TPM = ""
            JsC = ""
            SSBook = Nothing
            ZB = False
            PHR = Nothing
            ' In mode 2 this is the 1-based position of the single sheet to fill.
            Rr = CInt(NumericUpDown1.Value)
            z = 0

            App.ScreenUpdating = False
            App.AskToUpdateLinks = False

            Win7Ctr(True)

            ProgressBar1.Value = 0
            ' The loop runs from 1, so the maximum equals the number of files, and the bar ends
            ' full.
            ProgressBar1.Maximum = UBound(ExcelHelper.State)

            For i = 1 To UBound(ExcelHelper.State)
                TPM = ExcelHelper.State(i)

                ProgressBar1.Value += 1
                Application.DoEvents()

                If XcQx Then
                    ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelHelper.ExcelApp.AskToUpdateLinks = True
                    Exit Sub
                End If

                ZB = False

                JsC = ExcelHelper.GetLastPathSegment(TPM)

                ' Workbooks are matched by file name alone. A workbook that is already open with
                ' that name is used instead of opening the path.
                If Li.Contains(JsC) Then
                    SSBook = App.Workbooks(JsC)
                Else
                    Try
                        SSBook = App.Workbooks.Open(TPM, False)
                    Catch ex As Exception
                        ' A file that fails to open is skipped. The error is shown unless its
                        ' message mentions a password (密码), so password-protected files are
                        ' skipped without a message.
                        If Not ex.Message.Contains("密码") Then
                            ExcelHelper.MsgErr()
                        End If
                        Continue For
                    End Try
                End If

                ' Opening a workbook can bring Excel to the front; briefly making the form topmost
                ' brings it back in front.
                Me.TopMost = True
                Me.Show()
                Me.TopMost = False

                ' Mode 1 fills every worksheet whose contents are not protected.
                If FitWidthRadio1.Checked = True Then
                    For Each 表 As Excel.Worksheet In SSBook.Worksheets
                        If 表.ProtectContents = False Then
                            PHR = 表.Range(SheetNameTextBox.Text)
                            If 导入图片(PHR, 图片名) Then
                                z += 1
                                ZB = True
                            End If
                        End If
                    Next
                End If

                If FitWidthRadio2.Checked = True Then
                    If SSBook.Sheets.Count >= Rr Then
                        ' Checking the type skips chart sheets, which have no cells. A workbook
                        ' with fewer than Rr sheets is skipped.
                        If TypeName(SSBook.Sheets(Rr)) = "Worksheet" Then
                            If SSBook.Sheets(Rr).ProtectContents = False Then
                                PHR = SSBook.Sheets(Rr).Range(SheetNameTextBox.Text)
                                If 导入图片(PHR, 图片名) Then
                                    z += 1
                                    ZB = True
                                End If
                            End If
                        End If
                    End If
                End If

                If FitWidthRadio3.Checked = True Then
                    符合 = False
                    For Each DWGL As Excel.Worksheet In SSBook.Worksheets
                        If DWGL.ProtectContents = False Then
                            符合 = False
                            ' When checked, the name only has to contain the pattern, so "Sales"
                            ' matches "Sales2" as well as "Sales". When unchecked, the name must
                            ' equal it exactly.
                            If KeepRatioCheckBox.Checked = True Then
                                If DWGL.Name.Contains(PatternTextBox.Text) Then
                                    符合 = True
                                End If
                            Else
                                If DWGL.Name = PatternTextBox.Text Then
                                    符合 = True
                                End If
                            End If

                            If 符合 Then
                                PHR = DWGL.Range(SheetNameTextBox.Text)
                                If 导入图片(PHR, 图片名) Then
                                    z += 1
                                    ZB = True
                                End If
                            End If
                        End If
                    Next
                End If

                ' The workbook is saved on close only if at least one picture went in, so
                ' untouched files are left unchanged.
                If Not Li.Contains(SSBook.Name) Then
                    SSBook.Close(ZB)
                End If
            Next

            App.ScreenUpdating = True
            App.AskToUpdateLinks = True
            App.DisplayAlerts = True
            App.EnableEvents = True

            Win7Ctr()

            ' Cleared so the next run starts from a fresh file collection.
            ExcelHelper.State = Nothing

            Me.Close()

            信息 = "张图片。"
            MsgBox("共插入了" & z & 信息, MsgBoxStyle.Information, "提示")

            App = Nothing
        Catch ex As Exception
            ' An error ends the run: the workbook it opened is closed unsaved, and Excel's settings
            ' and the inputs are given back before the error is shown.
            If SSBook IsNot Nothing AndAlso Not Li.Contains(SSBook.Name) Then SSBook.Close(False)
            ExcelHelper.ExcelApp.ScreenUpdating = True
            ExcelHelper.ExcelApp.AskToUpdateLinks = True
            ExcelHelper.ExcelApp.DisplayAlerts = True
            Win7Ctr()
            ExcelHelper.MsgErr()
        End Try
    End Sub
    ''' <summary>
    ''' R is passed ByRef, so widening it to a merge area also changes the caller's PHR. It returns
    ''' True only when the shape was added. On an error it shows the message and returns False, so
    ''' the caller does not count the sheet.
    ''' </summary>
    Private Function 导入图片(ByRef R As Excel.Range, ByVal 图片全名 As String) As Boolean
        导入图片 = False
        Dim PB As Double, RH As Double, YL As Double, drc1 As Integer
        Dim BC As Double, QXS As Integer, HPZ As Integer, 顶 As Double
        Dim 方式 As Integer
        Dim TGB As Excel.Worksheet
        Try
            ' For a merged cell, the whole merged block sets the position, the row count and the
            ' height.
            If R.MergeCells Then
                R = R.Cells(1).MergeArea
            End If

            TGB = R.Parent
            YL = R.Left
            顶 = R.Top

            ' Pixels become points by dividing by DPI/72: 960 px at 96 DPI gives 960 / (96/72) =
            ' 720 points. A value of 0 falls back to 72, which leaves pixels equal to points.
            QXS = Registry.CurrentUser.OpenSubKey("Control Panel\Desktop\WindowMetrics").GetValue("AppliedDPI")
            If QXS = 0 Then QXS = 72

            PB = PictureBox1.Image.Width / (QXS / 72)
            RH = PictureBox1.Image.Height / (QXS / 72)

            drc1 = R.Rows.Count
            ' BC is the width-to-height ratio, which is kept whenever the height changes.
            BC = PB / RH

            ' The height is capped at 408 points per row. An 800×600-point picture in one row
            ' becomes 408 tall and 408 × 1.333 ≈ 544 wide.
            If RH > 408 * drc1 Then
                RH = 408 * drc1
                PB = RH * BC
            End If

            HPZ = CInt(RH)
            If HPZ > 408 * drc1 Then HPZ = 408 * drc1

            ' If neither option is checked, 方式 stays 0 and the picture goes in at the size
            ' computed above, with the rows left as they are.
            If DRTP_Option1.Checked Then 方式 = 1
            If DRTP_Option2.Checked Then 方式 = 2

            If 方式 = 1 Then
                ' Mode 1 makes the rows fit the picture by sharing the height evenly among them.
                ' With several rows, the rows actually set may differ from that sum, so the
                ' picture is then scaled to the resulting range height, as in mode 2.
                R.EntireRow.RowHeight = HPZ / drc1
                If drc1 > 1 Then 方式 = 2
            End If

            ' Mode 2 fits the picture to the range height and derives its width from the ratio.
            If 方式 = 2 Then
                RH = R.Height
                PB = RH * BC
            End If

            ' The picture is embedded rather than linked, its top-left corner sits at the range's
            ' top-left, and the shape is named after the file name.
            TGB.Shapes.AddPicture(图片全名, Office.MsoTriState.msoFalse, Office.MsoTriState.msoTrue, YL, 顶, PB, RH).Name = ExcelHelper.GetLastPathSegment(图片全名)

            导入图片 = True
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Function

    Private Sub 选取文件夹(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button4.Click
        Try
            Me.Hide()
            ' Excel's InputBox needs an open workbook, so a blank one is added when none exists.
            If ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                ExcelHelper.ExcelApp.Workbooks.Add()
            End If
            Dim 区域 As Object = Nothing
            区域 = ExcelHelper.ExcelApp.InputBox("请选择要插入图片的单元格", "提示", Type:=8)
            ' Type 8 asks for a range, and cancelling returns a non-Range value, which leaves the
            ' address unchanged. Only the first cell's relative address is kept.
            If TypeName(区域) = "Range" Then
                SheetNameTextBox.Text = 区域.Cells(1).Address(False, False)
            End If
            Me.Show()
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' Editing the pattern or toggling the match option switches to mode 3.
    ''' </summary>
    Private Sub CMH_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KeepRatioCheckBox.CheckedChanged, PatternTextBox.TextChanged
        FitWidthRadio3.Checked = True
    End Sub

    Private Sub 选择工作表图片(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button5.Click
        Try
            Dim openCom As New OpenFileDialog()
            openCom.Multiselect = False
            openCom.Title = "请选择图片"
            openCom.Filter = "图片文件|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
            If openCom.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                PictureBox1.Image = Image.FromFile(openCom.FileName)
                ' The full path goes in the Tag because AddPicture needs a file path, not the
                ' loaded image.
                PictureBox1.Tag = openCom.FileName
            End If
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
