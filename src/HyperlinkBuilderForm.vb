Public Class HyperlinkBuilderForm

    ''' <summary>
    ''' Parent form that this form returns to; it must be set through Instance before Button1 is
    ''' clicked, or that handler fails on a null reference.
    ''' </summary>
    Private Frm_PL As ExcelToolboxForm11
    Public Function Instance(ByRef Frm As ExcelToolboxForm11) As Object
        Instance = Nothing
        Frm_PL = Frm
    End Function

    Private Sub Frm_TJCLJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)

    End Sub

    ''' <summary>
    ''' Closes this form, then either shows the parent again or closes it too, depending on the
    ''' parent's own keep-open checkbox.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Me.Close()
        If Frm_PL.chk_PLnotClosing.Checked = True Then
            Frm_PL.Show()
        Else
            Frm_PL.Close()
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ExcelTools.ExcelHelper.ShowHelp(Me)

    End Sub

    ''' <summary>
    ''' Turns each cell of the selection into a hyperlink, taking the address either from the cell
    ''' to its right or from the cell's own text.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Try
            Dim excelapp As Microsoft.Office.Interop.Excel.Application = ExcelTools.ExcelHelper.ExcelApp
            Dim selstr As Microsoft.Office.Interop.Excel.Range
            Dim sh As Microsoft.Office.Interop.Excel.Worksheet
            Dim filens As String
            Dim Q As Boolean


            If excelapp.Workbooks.Count = 0 Then
                Exit Sub
            End If
            ' The workbook folder gets a trailing backslash so that bare file names can be tried
            ' relative to it further down.
            filens = excelapp.ActiveWorkbook.Path
            If Strings.Right(filens, 1) <> "\" Then
                filens = filens & "\"
            End If

            If TypeName(excelapp.Selection) <> "Range" Then
                Exit Sub
            End If

            selstr = excelapp.Selection
            sh = excelapp.ActiveSheet
            ' When RadioButton1 is checked, addresses come from the neighbouring column, so only
            ' one column of cells can be linked.
            Q = RadioButton1.Checked

            If Q = True Then
                If selstr.Columns.Count > 1 Then
                    If MsgBox("只能针对单列行进行操作,是否转变为第一列继续进行？", vbYesNo + vbQuestion, "金凯利VBA工作室") = vbYes Then
                        selstr = selstr.Columns(1)           '选择区域为多列，取第一列
                    Else
                        Exit Sub
                    End If
                End If
            End If

            Dim flagx As Boolean
            Dim flag As Boolean = False

            Dim r As Microsoft.Office.Interop.Excel.Range
            Dim aa As String
            Dim bb As String

            selstr = ExcelTools.ExcelHelper.TrimRange(selstr, 7)
            If selstr Is Nothing Then
                Exit Sub
            End If
            ' The range is backed up before any link is added so that the change can be recorded
            ' for undo once the loop ends.
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(selstr, 0)

            For Each r In selstr

                flagx = False
                bb = CStr(r.Value)

                If Q = True Then
                    aa = CStr(r.Offset(0, 1).Value)
                Else
                    aa = bb
                End If

                If aa <> "" And Strings.Left(aa, 5) <> "" Then

                    If Strings.Left(LCase(aa), 4) = "www." Then
                        aa = "http://" & aa
                    End If

                    If InStr(aa, "\") > 0 Then
                        flagx = True
                    ElseIf Strings.Left(LCase(aa), 7) = "http://" Then
                        flagx = True
                    ElseIf Strings.Left(LCase(aa), 8) = "https://" Then
                        flagx = True
                    ElseIf aa.IndexOfAny(System.IO.Path.GetInvalidFileNameChars()) < 0 AndAlso (Dir(aa, vbNormal) = aa Or Dir(filens & aa, vbNormal) = aa) Then
                        flagx = True
                    End If

                    ' Only cells with text of their own get a link. Anything not taken as external
                    ' is passed as a sub-address, a location inside the workbook.
                    If bb <> "" Then
                        If flagx = True Then
                            sh.Hyperlinks.Add(r, aa, "")            '添加超链接
                        Else
                            sh.Hyperlinks.Add(r, "", aa)            '添加超链接
                        End If
                        flag = True
                    End If
                End If
            Next

            ExcelTools.ExcelHelper.UndoRecord.RecordOperation("提取超链接下的文字")

            If flag = True Then
                MsgBox("收集完成", vbInformation, "金凯利VBA工作室")
            End If

            ' This form's own checkbox decides whether it closes or stays open for another run.
            If chk_PLnotClosing.Checked = False Then
                Me.Close()
            Else
                Me.Activate()
            End If

            excelapp = Nothing

        Catch ex As Exception
            ' Any failure while reading or linking is reported through the shared error helper.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
  
    End Sub
End Class
