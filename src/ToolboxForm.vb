' Builds the toolbox dialog that runs against the host Excel application through ExcelHelper. The
' chosen tab is saved on each change and restored on load, with PausedWaiting stopping the restore
' from being saved again. Two buttons each open a new workbook and lay out a sample sheet. A
' column picker hides the form, takes a range from Excel and keeps its columns in _InputRange and
' textQY. ExpandIntCol turns a comma list of column letters and spans into column numbers.
Imports ExcelTools
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ToolboxForm
    Private QuitSub As Boolean
    Dim _InputRange As Excel.Range
    ''' <summary>
    ''' True only while ToolboxForm_Load sets the saved tab, so the change handler skips writing the
    ''' value it is reading.
    ''' </summary>
    Private PausedWaiting As Boolean

    Private Sub TabControl1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If PausedWaiting Then Exit Sub
        ExcelHelper.WriteSetting("ToolboxForm_TabIndex", CStr(TabControl1.SelectedIndex))
    End Sub

    Private Sub ToolboxForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Owner = ExcelHelper.GetOwnerForm(Me)
        PausedWaiting = True
        ' Val turns a non-numeric setting into 0, which selects the first tab.
        TabControl1.SelectedIndex = CInt(Val(ExcelHelper.ReadSetting("ToolboxForm_TabIndex")))
        PausedWaiting = False
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        ' Adding a workbook makes its sheet active, which is why ActiveSheet is read right after
        ' Workbooks.Add.
        Try
            ExcelHelper.ExcelApp.Workbooks.Add()
            ' Drawing is off while the sheet is filled and comes back on only at the end of the
            ' Try block.
            ExcelHelper.ExcelApp.ScreenUpdating = False
            Dim S_Sheet As Excel.Worksheet = ExcelHelper.ExcelApp.ActiveSheet
            S_Sheet.Range("A1:F1").Merge()
            S_Sheet.Range("A1").Value = "按行筛选批量取数示例"
            S_Sheet.Range("A1:F1").Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            S_Sheet.Range("A3").Value = "3、选择第一行是抬头行（选中此项需加行标题或标识）"
            S_Sheet.Range("B3").Value = "筛选行号"
            S_Sheet.Range("A4").Value = "3、选择第一行是抬头行（选中此项需加行标题或标识）"
            S_Sheet.Range("B4").Value = "是（选是,则追加原始Row）"
            S_Sheet.Range("A5").Value = "示例"
            S_Sheet.Range("B5").Value = "3,5,8"
            S_Sheet.Range("A6").Value = "说明"
            ' Rows 13 to 19 each become one merged block across B:F.
            For i = 13 To 19
                S_Sheet.Range("B" & i & ":F" & i).Merge()
            Next i
            ' The border goes over the whole A1:F19 block after the merges, so merged cells get
            ' one outline.
            S_Sheet.Range("A1:F19").Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            ExcelHelper.ExcelApp.ActiveWindow.DisplayGridlines = False
            ExcelHelper.ExcelApp.ScreenUpdating = True
            S_Sheet = Nothing
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub chkRow_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkRow.CheckedChanged
        chkRowCR.Enabled = chkRow.Checked
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Dim S_Sheet As Excel.Worksheet
        Try
            ExcelHelper.ExcelApp.Workbooks.Add()
            ExcelHelper.ExcelApp.ScreenUpdating = False
            ' Fills a separate sample sheet in the same way as Button4, in columns A to D.
            S_Sheet = ExcelHelper.ExcelApp.ActiveSheet
            S_Sheet.Range("A7").Value = "项目"
            S_Sheet.Range("C7").Value = "项目"
            S_Sheet.Range("A3").Value = "操作方限定：先指定逐行，再指定续行"
            S_Sheet.Range("B7").Value = "如下例：3,5,8,5,8,9,8,6"
            S_Sheet.Range("A8").Value = "取数列"
            S_Sheet.Range("D7").Value = "填充列"
            S_Sheet.Range("B8").Value = "B,D"
            S_Sheet.Range("C8").Value = "示例"
            S_Sheet.Range("D8").Value = "数量"
            S_Sheet.Range("A2").Value = "说明"
            S_Sheet.Range("B3").Value = "1、产品对标:列数与行数据需与【soldevo】对标"
            S_Sheet.Rows(3).RowHeight = 81
            S_Sheet.Rows("1:2").RowHeight = 25
            S_Sheet.Range("A1:D2").Font.Bold = True
            S_Sheet.Range("B3").Font.Bold = True
            S_Sheet.Columns("A:A").ColumnWidth = 15
            S_Sheet.Columns("B:B").ColumnWidth = 51
            ' Row 3 was given a height of 81 so that B3, merged across B3:D3, has room for its
            ' text.
            S_Sheet.Range("B3:D3").Merge()
            S_Sheet.Range("A1:D8").Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            ExcelHelper.ExcelApp.ActiveWindow.DisplayGridlines = False
            ExcelHelper.ExcelApp.ScreenUpdating = True
            S_Sheet = Nothing
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub ToolboxForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs)

        QuitSub = True

    End Sub
    ''' <summary>
    ''' Passing True disables the tabs and Button1 and shows the progress bar. Calling it with no
    ''' argument undoes this.
    ''' </summary>
    Private Sub WaitingForm(Optional cond As Boolean = False)
        TabControl1.Enabled = Not cond
        ProgressBar1.Visible = cond
        Button1.Enabled = Not cond
    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        Dim rng As Object
        Dim ws As Excel.Worksheet
        Try
            ' The form is hidden so the user can pick cells on the sheet.
            Me.Hide()
            ' InputBox type 8 returns a Range, or False on cancel, so TypeName tells the two
            ' apart.
            rng = ExcelHelper.ExcelApp.InputBox("请选择需要取数的列区域", "EXCEL必备工具箱", , Me.Left, Me.Top, , , 8)
            If TypeName(rng) = "Range" Then
                rng = rng.EntireColumn
                ws = rng.Parent
                ' The picked columns are kept only where they overlap the used range's columns.
                ' Picking C5:D9 when A1:F20 is used gives whole columns C:D, shown as "C:D". With
                ' no overlap the result is Nothing, and the old selection and text stay as they
                ' were.
                rng = ExcelHelper.ExcelApp.Intersect(rng, ws.UsedRange.EntireColumn)
                If rng IsNot Nothing Then
                    _InputRange = rng
                    textQY.Text = _InputRange.Address(False, False, Excel.XlReferenceStyle.xlA1)
                End If
            End If
            Me.Show()
        Catch ex As Exception
            ExcelHelper.MsgErr()
            ' The form is shown again on failure as well, so an error never leaves it hidden.
            Me.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Each comma item maps to column numbers in order, and the column equal to 排除列 is skipped. For
    ''' example, "B:D,F" with 排除列 = 3 gives "2,4,6", and "B,B" keeps the repeat as "2,2". Empty
    ''' items are ignored, an empty Address returns "", and the default 0 excludes nothing because
    ''' columns start at 1.
    ''' </summary>
    Shared Function ExpandIntCol(Address As String, Optional 排除列 As Integer = 0) As String
        If Address = "" Then Return ""

        Dim addr As String = ""
        Dim sTmp As String = ""
        Dim m中间表 As Excel.Worksheet = ExcelHelper.ExcelApp.ActiveSheet

        Dim StrArr() As String = Address.Split(","c)
        Dim ab As Integer

        Dim iMax As Integer = StrArr.Length - 1
        For i As Integer = 0 To iMax
            sTmp = StrArr(i)
            If sTmp <> "" Then
                If InStr(sTmp, ":") <> 0 Then
                    ' An item with ":" is a span such as "B:D", and each of its columns is added
                    ' in turn.
                    For Each cItem As Excel.Range In m中间表.Columns(sTmp)
                        ab = cItem.Column
                        If ab = 排除列 Then Continue For
                        If addr <> "" Then
                            addr = addr & "," & CStr(ab)
                        Else
                            addr = CStr(ab)
                        End If
                    Next
                Else
                    ' A single-column item such as "D" gives its one column number.
                    ab = CInt(m中间表.Columns(sTmp).Column)
                    If ab <> 排除列 Then
                        If addr <> "" Then
                            addr = addr & "," & CStr(ab)
                        Else
                            addr = CStr(ab)
                        End If
                    End If
                End If
            End If
        Next i

        ExpandIntCol = addr
    End Function
    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            ' Only a Yes answer opens the other form, on tab index 5.
            If MsgBox("恭喜你发现彩蛋~，要了解相关操作逻辑吗？推荐去查看下VBA代码……", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Dim DG2 As New ExcelToolboxForm11
                DG2.TabControl1.SelectedIndex = 5
                DG2.ShowDialog()
                ' Dispose is called explicitly because a form shown with ShowDialog is not
                ' disposed when it closes.
                DG2.Dispose()
            End If
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
