' Converts controls on the active worksheet into plain cell text: Excel labels, plus ActiveX check
' boxes, text boxes and combo boxes, each type switched on by a checkbox on the form. Button1
' counts the candidates and confirms once before the first conversion. It then writes each
' control's text into the cell under it and deletes the control, advancing the progress bar. The
' closing flag set by FormClosing is polled inside both loops, so closing the form stops the run
' early. Button4 builds a sample workbook showing each control next to its converted text.
Imports Microsoft.Office.Interop.Excel
Public Class ExcelToolForm
    Dim FWzt As Boolean = True
    ''' <summary>
    ''' Becomes True once the form starts closing. Both conversion loops read it after DoEvents and
    ''' exit, keeping whatever was already converted and deleted.
    ''' </summary>
    Dim WJgb As Boolean = False
    Private Sub ExcelToolForm_Closing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        WJgb = True '设置窗体关闭标记为真
    End Sub
    ''' <summary>
    ''' True disables the option group and the start button and shows the progress bar for a run.
    ''' The default False restores them.
    ''' </summary>
    Private Sub ZTKG(Optional ByVal s As Boolean = False)

        GroupBox1.Enabled = Not s
        ProgressBar1.Visible = s
        Button1.Enabled = Not s
    End Sub
    Private Sub ExcelToolForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
        FWzt = False '初始化全局标记
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim IntIndex As Integer, OleInd As Integer
        Dim oleobj As OLEObject
        Dim lbls As Microsoft.Office.Interop.Excel.Label
        Dim n As Integer
        Dim cr As Range
        Dim d As Boolean, v As Boolean, k As Boolean, p As Boolean
        Dim IntSh As Integer, IntPic As Integer
        Dim ky As Boolean
        Dim Wkht As Worksheet
        Dim WordsTxt As String
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox("请先打开一个工作簿", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If
            ' Work always targets whichever sheet is active at the moment of the click.
            Wkht = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet '返回需要处理的工作表对象
            oleobj = Nothing
            WordsTxt = ""
            cr = Nothing

            d = cBQ1.Checked
            v = CBQ2.Checked
            k = cTextbox.Checked
            p = HtmlTextBox.Checked
            If Not (d Or v Or k Or p) Then
                MsgBox("请至少选择一种需要转换的控件", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If

            ' Labels are counted only when their option is set. Every OLE object is counted when
            ' any ActiveX option is set, including types that are never converted. With 2 labels
            ' and 3 OLE objects, one of them a button, the bar maximum is 5 but at most 4
            ' conversions happen.
            IntSh = 0
            IntPic = CInt(Wkht.Labels().Count)
            If v Or k Or p Then
                IntSh = CInt(Wkht.OLEObjects().Count)
            End If
            If Not d Then
                IntPic = 0
            End If
            If IntSh = 0 AndAlso IntPic = 0 Then
                MsgBox("当前工作表中没有需要转换的控件", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If

            ' Checked before anything on the sheet is changed, so a protected sheet is left
            ' untouched.
            If Wkht.ProtectContents Then
                MsgBox("工作表处于保护状态，请先撤销保护", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If

            n = 0
            ' Each exit path after this point turns screen updating back on, including cancel,
            ' close and error.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            ZTKG(True) '切换窗体可用状态
            ProgressBar1.Value = 0
            ProgressBar1.Maximum = IntSh + IntPic

            If IntPic > 0 Then
                ' Runs backwards because each label is deleted inside the loop. Going forward
                ' would shift the remaining indexes and skip labels.
                For IntIndex = IntPic To 1 Step -1 '将标签的文字写入所在单元格
                    ProgressBar1.Value += 1
                    System.Windows.Forms.Application.DoEvents()
                    ' DoEvents lets the FormClosing handler run, so this is where a close request
                    ' takes effect.
                    If WJgb Then
                        ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                        Exit Sub
                    End If
                    lbls = Wkht.Labels(IntIndex)
                    n += 1
                    ' n counts conversions across both loops, so the prompt appears only once,
                    ' just before the first change. Declining leaves the sheet unchanged. The
                    ' progress bar is hidden while the prompt is open.
                    If n = 1 Then
                        ProgressBar1.Visible = False
                        If MsgBox("是否继续操作？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
                            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                            ZTKG(False)
                            Me.Activate()
                            Exit Sub
                        End If
                        ProgressBar1.Visible = True
                    End If
                    WordsTxt = lbls.Text
                    cr = lbls.TopLeftCell
                    ' The cell holding the top-left corner is nudged right or down when the
                    ' control starts within 3 points of the next column or row. If B1 starts at 30
                    ' and the label's left is 28, then 31 > 30 and the text goes to B1 instead of
                    ' A1.
                    If lbls.Left + 3 > cr.Offset(0, 1).Left Then
                        cr = cr.Offset(0, 1)
                    End If
                    If lbls.Top + 3 > cr.Offset(1, 0).Top Then
                        cr = cr.Offset(1, 0)
                    End If
                    cr.Value = ExcelTools.ExcelHelper.ConvertCellValue(WordsTxt, True)
                    lbls.Delete()
                Next
            End If

            ky = False
            ' Also runs backwards for the same deletion reason. Objects whose progID matches no
            ' selected type stay on the sheet.
            For OleInd = IntSh To 1 Step -1 '将控件的内容写入所在单元格
                oleobj = Wkht.OLEObjects(OleInd)
                ky = False
                If v Then
                    If oleobj.progID = "Forms.CheckBox.1" Then
                        ky = True
                    End If
                End If
                If k Then
                    If oleobj.progID = "Forms.TextBox.1" Then
                        ky = True
                    End If
                End If
                If p Then
                    ' The HtmlTextBox option, held in p, selects combo boxes.
                    If oleobj.progID = "Forms.ComboBox.1" Then
                        ky = True
                    End If
                End If
                ' Advances for every OLE object, matched or not, so the bar still reaches its
                ' maximum.
                ProgressBar1.Value += 1
                System.Windows.Forms.Application.DoEvents()
                If WJgb Then
                    ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                    Exit Sub
                End If
                If ky Then
                    n += 1
                    If n = 1 Then
                        ProgressBar1.Visible = False
                        If MsgBox("是否继续操作？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
                            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                            ZTKG(False)
                            Me.Activate()
                            Exit Sub
                        End If
                        ProgressBar1.Visible = True
                    End If
                    ' The text taken depends on the type: a check box gives its caption, not its
                    ' checked state, a text box gives its Text, and a combo box gives its Value.
                    If oleobj.progID = "Forms.CheckBox.1" Then
                        WordsTxt = CStr(oleobj.Object.Caption)
                    End If
                    If oleobj.progID = "Forms.TextBox.1" Then
                        WordsTxt = CStr(oleobj.Object.Text)
                    End If
                    If oleobj.progID = "Forms.ComboBox.1" Then
                        WordsTxt = CStr(oleobj.Object.Value)
                    End If
                    cr = oleobj.TopLeftCell
                    If oleobj.Left + 3 > cr.Offset(0, 1).Left Then
                        cr = cr.Offset(0, 1)
                    End If
                    If oleobj.Top + 3 > cr.Offset(1, 0).Top Then
                        cr = cr.Offset(1, 0)
                    End If
                    cr.Value = ExcelTools.ExcelHelper.ConvertCellValue(WordsTxt, True)
                    oleobj.Delete()
                End If
            Next

            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ZTKG(False)
            ' The form closes before the summary. n is the total of labels and ActiveX controls
            ' converted.
            Me.Close()
            If n <> 0 Then
                MsgBox("转换完成，共转换控件数量：" & n, MsgBoxStyle.Information, "提示")
            Else
                MsgBox("没有找到符合条件的控件", MsgBoxStyle.Information, "提示")
            End If

        Catch ex As Exception
            ' After an error, controls already converted stay converted; only the screen and form
            ' state are restored.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ZTKG(False)
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        Try
            ExcelTools.ExcelHelper.ExcelApp.Workbooks.Add()
            Dim wks As Worksheet
            wks = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
            wks.Columns("A:D").ColumnWidth = 30
            ' With 25-point rows, controls placed at top 29 fall in row 2, below the headers in
            ' row 1. Row 5 shows the text each one would become.
            wks.Rows.RowHeight = 25

            CType(wks.Labels().Add(8, 29, 130, 20), Microsoft.Office.Interop.Excel.Label).Caption = "这是标签"
            CType(wks.OLEObjects().Add(ClassType:="Forms.CheckBox.1", Left:=193, Top:=29, Width:=130, Height:=20), OLEObject).Object.Caption = "这是复选框"
            CType(wks.OLEObjects().Add(ClassType:="Forms.TextBox.1", Left:=376, Top:=29, Width:=130, Height:=20), OLEObject).Object.Text = "这是文本框"
            CType(wks.OLEObjects().Add(ClassType:="Forms.ComboBox.1", Left:=556, Top:=29, Width:=130, Height:=20), OLEObject).Object.Value = "这是组合框"

            wks.Cells(1, 1).Value = "标签"
            wks.Cells(1, 2).Value = "复选框"
            wks.Cells(1, 3).Value = "文本框"
            wks.Cells(1, 4).Value = "组合框"
            wks.Cells(4, 1).Value = "转换后的效果："
            wks.Cells(5, 1).Value = "这是标签"
            wks.Cells(5, 2).Value = "这是复选框"
            wks.Cells(5, 3).Value = "这是文本框"
            wks.Cells(5, 4).Value = "这是组合框"
            wks = Nothing
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
