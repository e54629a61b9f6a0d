' Captures the first screen into a bitmap for a capture form, and pulls the text drawn in a chosen
' font color out of the selected Excel cells. The extraction reads the target color from
' PictureBox1 and the output mode from RadioButton12. It backs up the used range, scans each cell,
' and then records the operation for undo. The option handlers refresh the example text through
' ApplyExampleText unless _isInitialized is set.
Imports Microsoft.Office.Interop.Excel
Partial Public Class ExcelToolboxForm17
    Inherits System.Windows.Forms.Form

    '抓取图片
    Private Sub cd_Click(sender As Object, e As EventArgs)
        Dim bmp As System.Drawing.Bitmap
        ' The bitmap is sized from the first entry of Screen.AllScreens, so only that display's
        ' area, starting at (0,0), is captured.
        bmp = New System.Drawing.Bitmap(Screen.AllScreens(0).Bounds.Width, Screen.AllScreens(0).Bounds.Height)

        Dim g As Graphics
        g = Graphics.FromImage(bmp)
        g.CopyFromScreen(New System.Drawing.Point(0, 0), New System.Drawing.Point(0, 0), New System.Drawing.Size(Screen.AllScreens(0).Bounds.Width, Screen.AllScreens(0).Bounds.Height))
        Dim t As New 截图窗体
        t.SetImage(bmp)
        ShowCaptureForm(t, Me)
        t.Dispose()
        g.Dispose()
    End Sub

    Private Sub ExtractColoredText(sender As Object, e As EventArgs)
        Dim xSheet As Worksheet
        Dim xrng As Range
        Dim xrf As String
        Dim t As String
        Dim dec As String
        Dim i As Integer
        Dim toSelf As Boolean
        Dim fcolor As Integer
        Try
            ' Exits quietly when no workbook is open.
            If ReadWorkbookCount(ExcelTools.ExcelHelper.ExcelApp.Workbooks) = 0 Then Exit Sub
            xSheet = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
            If xSheet.ProtectContents Then
                MsgBox("当前区域启用了工作簿保护，不能执行此功能", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If
            ' Any selection whose type name differs from the boxed constant is rejected before the
            ' selection is read as a Range.
            If TypeName(ExcelTools.ExcelHelper.ExcelApp.Selection) <> CStr(BoxInt(3388)) Then
                MsgBox("当前为单元格、图形或窗体控件等状态，请重新选择单元格区域再执行该功能", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If
            xrng = ExcelTools.ExcelHelper.ExcelApp.Selection
            If xrng Is Nothing Then Exit Sub
            ' A Nothing result from TrimRange ends the command with nothing changed.
            xrng = ExcelTools.ExcelHelper.TrimRange(xrng, 7)
            If xrng Is Nothing Then Exit Sub
            ' Converting to an OLE color integer lets it be compared directly with Excel font
            ' color values.
            fcolor = ColorTranslator.ToOle(PictureBox1.BackColor)
            xrf = ""
            dec = ""
            t = ""
            toSelf = RadioButton12.Checked
            ' The whole used range is backed up before any write, so the RecordOperation call
            ' after the loop can restore it.
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(xSheet.UsedRange, 0)
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False

            Dim rng As Range
            For Each rng In xrng
                xrf = CStr(rng.Formula)
                t = ""
                ' Cells whose formula starts with the constant character are judged by the whole
                ' cell's font color, and their trimmed value is used.
                If Strings.Left(xrf, 1) = CStr(BoxInt(5196)) Then
                    dec = Trim(CStr(rng.Value))
                    If dec <> "" Then
                        If GetFontColor(rng) = fcolor Then
                            t = dec
                        End If
                    End If
                ElseIf TypeName(rng.Value) = CStr(BoxInt(11418)) Then
                    For i = 1 To xrf.Length
                        If rng.Characters(i, 1).Font.Color = fcolor Then
                            t = t & rng.Characters(i, 1).Text
                        End If
                    Next
                ElseIf GetFontColor(rng) = fcolor Then
                    dec = Trim(CStr(rng.Value))
                    If dec <> "" Then
                        t = dec
                    End If
                End If
                ' Cells with no matching text are skipped, so neither the cell nor its right
                ' neighbour is changed.
                If t <> "" Then
                    ' The text passes through ConvertValue before it is written into the cell
                    ' itself or one column to the right.
                    t = CStr(ExcelTools.ExcelHelper.ConvertValue(t, True))
                    If toSelf Then
                        rng.Value = t
                    Else
                        rng.Offset(0, 1).Value = t
                    End If
                End If
            Next
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            Me.Close()
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(CStr(BoxInt(338288)))
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub RefreshState(sender As Object, e As EventArgs)
        ' Does nothing while _isInitialized is True, and otherwise rebuilds the example text.
        If _isInitialized Then Exit Sub
        ApplyExampleText()
    End Sub

    Private Sub EnableFirstCommand(sender As Object, e As EventArgs)
        If _isInitialized Then Exit Sub
        OptionOneRadio.Checked = True
        ApplyExampleText()
    End Sub

    Private Sub EnableDisplayControl(sender As Object, e As EventArgs)
        If _isInitialized Then Exit Sub
        ReadDCR2(Me).Checked = True
        ApplyExampleText()
    End Sub

    Private Sub EnableThirdCommand(sender As Object, e As EventArgs)
        If _isInitialized Then Exit Sub
        OptionThreeRadio.Checked = True
        ApplyExampleText()
    End Sub

    ''' <summary>
    ''' Opens help for this form.
    ''' </summary>
    Private Sub DetachHost(sender As Object, e As EventArgs)
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub ResetSession(sender As Object, e As EventArgs)
        ApplyExampleText()
    End Sub

    Private Sub OpenHelpDialog(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
End Class
