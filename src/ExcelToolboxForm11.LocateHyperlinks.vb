' Finds the cells that carry hyperlinks and selects them in Excel, within the selection, the
' active sheet or every worksheet of the active workbook, depending on which radio button is
' checked. Each mode walks the Hyperlinks of a range and grows one selection range by Union, while
' a shared counter tallies every hyperlink found. A message then reports that count, and the form
' either hides or stays open according to chk_PLnotClosing.
Partial Public Class ExcelToolboxForm11
    Inherits System.Windows.Forms.Form

    '定位含超链接的单元格（支持选区、活工作表和整个工作簿）
    Private Sub ButtonLocateHyperlinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim xlApp_f As Microsoft.Office.Interop.Excel.Application
        Dim rng_f As Microsoft.Office.Interop.Excel.Range
        Dim Sht_F As Microsoft.Office.Interop.Excel.Worksheet
        Dim Sht_Each As Microsoft.Office.Interop.Excel.Worksheet
        Dim xlSelection_maxstrtmaxf As Microsoft.Office.Interop.Excel.Range
        Dim Tarhyper_strtmaxf As Microsoft.Office.Interop.Excel.Hyperlink
        Dim i As Integer

        '按住Ctrl键点击时显示帮助
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim frmHelp As New MessageDialog
            frmHelp.Tag = sender.Tag
            frmHelp.Show()
            Exit Sub
        End If

        Try
            i = 0

            xlApp_f = ExcelTools.ExcelHelper.ExcelApp

            ' With no workbook open the method returns silently, with no message.
            If xlApp_f.Workbooks.Count = 0 Then
                Exit Sub
            End If

            rng_f = Nothing
            '定位活工作表
            Sht_F = xlApp_f.ActiveSheet
            xlSelection_maxstrtmaxf = Nothing

            '处理选区内的超链接
            If Me.SelectionRadio.Checked Then
                ' A selected chart or shape is not a Range, so it ends the method. Intersecting
                ' with UsedRange limits the search, and a selection wholly outside the used range
                ' yields Nothing and also exits without a message.
                If TypeName(xlApp_f.Selection) = "Range" Then
                    rng_f = xlApp_f.Intersect(Sht_F.UsedRange, xlApp_f.Selection)
                Else
                    Exit Sub
                End If

                If rng_f Is Nothing Then
                    Exit Sub
                End If

                ' The first hyperlink's range seeds the result because Union needs two ranges to
                ' start from. Three links add 3 to i even if two share a cell.
                For Each Tarhyper_strtmaxf In rng_f.Hyperlinks
                    i += 1
                    If xlSelection_maxstrtmaxf Is Nothing Then
                        xlSelection_maxstrtmaxf = Tarhyper_strtmaxf.Range
                    Else
                        xlSelection_maxstrtmaxf = xlApp_f.Union(xlSelection_maxstrtmaxf, Tarhyper_strtmaxf.Range)
                    End If
                Next

                If Not xlSelection_maxstrtmaxf Is Nothing Then
                    Me.Hide()
                    xlSelection_maxstrtmaxf.Select()
                End If
            End If

            '处理活工作表内的超链接
            If Me.ActiveSheetRadio.Checked Then
                ' The whole used range of the sheet active at the start is searched, whatever is
                ' currently selected.
                rng_f = Sht_F.UsedRange

                For Each Tarhyper_strtmaxf In rng_f.Hyperlinks
                    i += 1
                    If xlSelection_maxstrtmaxf Is Nothing Then
                        xlSelection_maxstrtmaxf = Tarhyper_strtmaxf.Range
                    Else
                        xlSelection_maxstrtmaxf = xlApp_f.Union(xlSelection_maxstrtmaxf, Tarhyper_strtmaxf.Range)
                    End If
                Next

                If Not xlSelection_maxstrtmaxf Is Nothing Then
                    Me.Hide()
                    xlSelection_maxstrtmaxf.Select()
                End If
            End If

            '处理整个工作簿内的超链接
            If Me.WorkbookRadio.Checked Then
                '禁止屏幕刷新，以提高执行速度，结束前必须重新打开刷新！！！
                xlApp_f.ScreenUpdating = False

                For Each Sht_Each In xlApp_f.ActiveWorkbook.Worksheets
                    rng_f = Sht_Each.UsedRange
                    ' The result is reset for each sheet, so Union never combines cells from
                    ' different sheets. A sheet with links is activated and its cells selected,
                    ' and that selection stays after the loop moves on.
                    xlSelection_maxstrtmaxf = Nothing

                    For Each Tarhyper_strtmaxf In rng_f.Hyperlinks
                        i += 1
                        If xlSelection_maxstrtmaxf Is Nothing Then
                            xlSelection_maxstrtmaxf = Tarhyper_strtmaxf.Range
                        Else
                            xlSelection_maxstrtmaxf = xlApp_f.Union(xlSelection_maxstrtmaxf, Tarhyper_strtmaxf.Range)
                        End If
                    Next

                    If Not xlSelection_maxstrtmaxf Is Nothing Then
                        Me.Hide()
                        Sht_Each.Activate()
                        xlSelection_maxstrtmaxf.Select()
                    End If
                Next

                '还原屏幕刷新
                xlApp_f.ScreenUpdating = True
                ' Returns the user to the sheet that was active before the loop activated the
                ' others.
                Sht_F.Activate()
            End If

            xlApp_f = Nothing

            ' i is the number of hyperlinks found by whichever mode ran, and zero gives the
            ' not-found message.
            If i <> 0 Then
                MsgBox("当前活工作表" & "的 " & i & "处指定区域完成！", vbInformation, "提示")
            Else
                MsgBox("没有找到超链接！", vbInformation, "提示")
            End If

            If Not Me.chk_PLnotClosing.Checked Then
                Me.Hide()
            Else
                Me.Show()
            End If
        Catch ex As Exception
            ' Any error in the block, such as a failed Excel call, goes to the shared error
            ' message.
            ExcelTools.ExcelHelper.MsgErr()
        End Try

    End Sub
End Class
