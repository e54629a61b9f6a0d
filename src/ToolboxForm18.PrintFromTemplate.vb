' Fills a chosen range of names from a data sheet into the listed cells of the active template
' sheet and exports one page at a time through ExportSheet, page by page. A single click handler
' serves both output buttons and reads a property of the sender to decide whether a folder and
' file names are needed. The run first checks, in order, the source folder, that the template's
' formulas contain each listed address, the data sheet and its header cell, and the start and end
' names. It then optionally works on a copy of the template and loops in steps of the page size.
' The copy is deleted and the original reactivated after the loop.
Imports Microsoft.Office.Interop

Partial Public Class ToolboxForm18
    Inherits System.Windows.Forms.Form

    '按名称区间批量填充模板并输出
    Private Sub ProcessWorksheets(ByVal sender As Object, ByVal e As EventArgs) Handles bDY.Click, bPDF.Click
        Dim 模板表 As Excel.Worksheet
        Dim 找到单元格 As Excel.Range
        Dim 单元格地址 As String
        Dim 已找到 As Boolean
        Dim 末行 As Integer
        Dim 存在数据表 As Boolean
        Dim 存在标题 As Boolean
        Dim 标题列号 As Integer
        Dim 列字母 As String
        Dim 名称列表 As List(Of String)
        Dim 起始名称 As String
        Dim 结束名称 As String
        Dim 起始序号 As Integer
        Dim 结束序号 As Integer
        Dim 数据起始行 As Integer
        Dim 锁定色 As Integer
        Dim 原模板表 As Excel.Worksheet
        Dim 每页条数 As Integer
        Dim 单元格数组 As String()
        Dim 完成数量 As Integer
        Dim 文件名 As String
        Dim 序号文本 As String
        Dim 保存路径 As String
        Dim 项 As Integer
        Dim 查找区域 As Excel.Range
        Dim 作表 As Excel.Worksheet
        Dim 首行 As Integer
        Dim 行 As Integer
        Dim 列 As Integer
        Dim 末列 As Integer
        Dim 锁定区域 As Excel.Range
        Dim 交叉区域 As Excel.Range
        Dim 地址 As String
        Dim 目标单元格 As Excel.Range
        Dim 格式 As String
        Dim 文件夹对话框 As FolderBrowserDialog
        Dim 当前序号 As Integer
        Dim 位置 As Integer
        Dim 填充单元格 As Excel.Range
        Dim 首个地址 As String
        Dim 数据表 As Excel.Worksheet
        Dim 名称区域 As Excel.Range

        ' When no source folder is set, LoadSourceFolder runs and the folder is checked again. If
        ' it is still empty, the form closes.
        If ExcelTools.ExcelHelper.SourceFolder = "" Then
            ExcelTools.ExcelHelper.LoadSourceFolder()
            If ExcelTools.ExcelHelper.SourceFolder = "" Then
                Me.Close()
                Call New ZCTIP().ShowDialog()
                Return
            End If
        End If

        If ExcelTools.ExcelHelper.SourceFolder <> "" Then
            Try
                If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                    Return
                End If

                ' While bDY shows this resource text the run is refused.
                If CStr(bDY.Text) = ResourceLoader.StringResources.GetString(103082) Then
                    MsgBox(ResourceLoader.StringResources.GetString(103436), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    Return
                End If

                模板表 = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)
                ' The data sheet cannot also serve as the template, so a template with the data
                ' sheet's name is rejected.
                If 模板表.Name = ResourceLoader.StringResources.GetString(103252) Then
                    MsgBox(ResourceLoader.StringResources.GetString(103472), MsgBoxStyle.Information, "")
                    Return
                End If

                If ListBox1.Items.Count = 0 Then
                    MsgBox(ResourceLoader.StringResources.GetString(103532), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    Return
                End If

                ' Each page fills one listed cell per name, so the page size in NumericUpDown1
                ' cannot exceed the number of listed cells.
                If ListBox1.Items.Count < NumericUpDown1.Value Then
                    MsgBox(LookupResource(103580), MsgBoxStyle.Information, LookupResource(3290))
                    Return
                End If

                '检查模板公式是否引用了所选单元格
                找到单元格 = Nothing
                单元格地址 = ""
                已找到 = False
                ' For each listed address, formulas in the template's used range that contain a
                ' resource search text are visited with Find and FindNext until the search wraps
                ' back to the first hit's address. FindTextInFormula decides whether a hit refers
                ' to the address. The first address with no matching formula stops the whole run.
                For 项 = 0 To ListBox1.Items.Count - 1
                    单元格地址 = CStr(ListBox1.Items(项))
                    找到单元格 = Nothing
                    已找到 = False
                    查找区域 = 模板表.UsedRange
                    找到单元格 = 查找区域.Find(What:=ResourceLoader.StringResources.GetString(103416), LookIn:=Excel.XlFindLookIn.xlFormulas, LookAt:=Excel.XlLookAt.xlPart, SearchDirection:=Excel.XlSearchDirection.xlNext, MatchCase:=False)
                    If 找到单元格 IsNot Nothing Then
                        首个地址 = 找到单元格.Address(False, False)
                        已找到 = FindTextInFormula(找到单元格, 单元格地址)
                        If Not 已找到 Then
                            Do
                                找到单元格 = 查找区域.FindNext(找到单元格)
                                已找到 = FindTextInFormula(找到单元格, 单元格地址)
                                If 已找到 Then Exit Do
                            Loop While 找到单元格 IsNot Nothing AndAlso 找到单元格.Address(False, False) <> 首个地址
                        End If
                    End If
                    查找区域 = Nothing
                    If Not 已找到 Then
                        MsgBox(CStr(LookupResource(103668)) & 单元格地址 & CStr(LookupResource(103730)), MsgBoxStyle.Information, LookupResource(3290))
                        Return
                    End If
                Next

                末行 = 0
                末列 = 0
                存在数据表 = False
                存在标题 = False
                数据表 = Nothing
                列字母 = ""
                标题列号 = 0
                名称列表 = New List(Of String)
                起始名称 = ComboBox1.Text
                结束名称 = ComboBox2.Text
                数据起始行 = 0

                ' The data sheet is found by name in the active workbook, and the first match is
                ' used.
                For Each 作表 In ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.Worksheets
                    If 作表.Name = CStr(LookupResource(103252)) Then
                        存在数据表 = True
                        数据表 = 作表
                        Exit For
                    End If
                Next

                If Not 存在数据表 Then
                    MsgBox(ResourceLoader.StringResources.GetString(104086), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    Return
                End If

                末列 = ExcelTools.ExcelHelper.GetLastColumn(数据表)
                末行 = ExcelTools.ExcelHelper.GetLastRow(数据表, 0)
                首行 = CInt(CallByName(数据表.UsedRange.Cells(1), CStr(LookupResource(12928)), CallType.Get))
                ' Up to eleven rows from that start row are scanned across all used columns for a
                ' trimmed cell text equal to the header resource text. The row below the match
                ' becomes the first data row, and its column holds the names.
                For 行 = 首行 To 首行 + 10
                    For 列 = 1 To 末列
                        If Trim(CStr(CallByName(数据表.Cells(行, 列), ResourceLoader.StringResources.GetString(10206), CallType.Get))) = ResourceLoader.StringResources.GetString(103262) Then
                            存在标题 = True
                            数据起始行 = 行 + 1
                            标题列号 = 列
                            Exit For
                        End If
                    Next
                Next

                If Not 存在标题 Then
                    MsgBox(ResourceLoader.StringResources.GetString(103340), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    Return
                End If

                列字母 = ExcelTools.ExcelHelper.ColumnNumberToLetters(标题列号)

                If 起始名称 = "" Then
                    MsgBox(LookupResource(103926), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    ComboBox1.Focus()
                    Return
                End If

                If 结束名称 = "" Then
                    MsgBox(ResourceLoader.StringResources.GetString(103954), MsgBoxStyle.Information, LookupResource(3290))
                    ComboBox2.Focus()
                    Return
                End If

                名称区域 = 数据表.Range(列字母 & CStr(数据起始行) & CStr(LookupResource(12522)) & 列字母 & CStr(末行))
                单元格区域的值转换成字符型List(名称区域, 名称列表)
                If 名称列表.Count = 0 Then
                    MsgBox(ResourceLoader.StringResources.GetString(103982), MsgBoxStyle.Information, LookupResource(3290))
                    Return
                End If

                起始序号 = 名称列表.IndexOf(起始名称)
                结束序号 = 名称列表.IndexOf(结束名称)
                If 起始序号 < 0 Then
                    MsgBox(ResourceLoader.StringResources.GetString(104010) & 起始名称, MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    Return
                End If
                If 结束序号 < 0 Then
                    MsgBox(ResourceLoader.StringResources.GetString(104048) & 结束名称, MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    Return
                End If

                ' The bar runs over list indexes rather than page numbers, and it moves by one for
                ' each page below.
                ProgressBar1.Minimum = 起始序号
                ProgressBar1.Maximum = 结束序号
                ProgressBar1.Value = 起始序号
                ProgressBar1.Visible = True
                ' Cleared before the folder prompt and checked before every page, so a close
                ' request set later stops the loop at the next page.
                _closeRequested = False
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False

                锁定色 = CInt(Val(CStr(ExcelTools.ExcelHelper.ReadSetting(ResourceLoader.StringResources.GetString(103008)))))
                If 锁定色 = 0 Then
                    锁定色 = 14277081
                End If

                原模板表 = Nothing
                ' Either clean-up option edits a copy placed before the template. Copy activates
                ' the new sheet, which is why the active sheet is read back. The original is kept
                ' so it can be restored and reactivated after the loop.
                If CheckBox1.Checked OrElse CheckBox2.Checked Then
                    原模板表 = 模板表
                    模板表.Copy(模板表)
                    模板表 = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)
                End If
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True

                '清除锁定标志色区域
                If CheckBox2.Checked Then
                    ' Colour and contents are only touched when the sheet is unprotected or its
                    ' protection allows formatting cells.
                    If Not IsSheetProtected(模板表) OrElse CanFormatCells(模板表.Protection) Then
                        锁定区域 = LockedRangeFinder.找出锁定标志色的区域(锁定色, 模板表.UsedRange)
                        If 锁定区域 IsNot Nothing Then
                            交叉区域 = 模板表.Range(Join(ListBox1.Items.Cast(Of String)().ToArray(), CStr(LookupResource(12516))))
                            交叉区域 = ExcelTools.ExcelHelper.ExcelApp.Intersect(锁定区域, 交叉区域)
                            If 交叉区域 Is Nothing Then
                                锁定区域.Interior.ColorIndex = Excel.XlColorIndex.xlColorIndexNone
                                If 锁定区域.AllowEdit Then
                                    锁定区域.ClearContents()
                                End If
                            Else
                                If MsgBox(LookupResource(104296), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, LookupResource(3290)) = MsgBoxResult.No Then
                                    Return
                                End If
                            End If
                        End If
                    Else
                        If MsgBox(ResourceLoader.StringResources.GetString(104182), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, ResourceLoader.StringResources.GetString(3290)) = MsgBoxResult.No Then
                            Return
                        End If
                    End If
                End If

                '清除边框
                If CheckBox1.Checked Then
                    ' Borders are removed from every cell of the copy, never from the original
                    ' template.
                    If Not IsSheetProtected(模板表) OrElse CanFormatCells(模板表.Protection) Then
                        模板表.Cells.Borders.LineStyle = Excel.Constants.xlNone
                    Else
                        MsgBox(LookupResource(104432), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    End If
                End If

                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
                每页条数 = CInt(NumericUpDown1.Value)
                单元格数组 = ListBox1.Items.Cast(Of String)().ToArray()

                ' Fill cells with an empty format or one of two resource formats are switched to a
                ' resource format before values are written. A failure on a single cell is ignored
                ' so that the remaining cells are still processed.
                For Each 地址 In 单元格数组
                    目标单元格 = 模板表.Range(地址)
                    Try
                        格式 = CStr(目标单元格.NumberFormat)
                        If 格式 = "" OrElse 格式 = ResourceLoader.StringResources.GetString(40498) OrElse 格式 = CStr(LookupResource(104524)) Then
                            目标单元格.NumberFormat = ResourceLoader.StringResources.GetString(10676)
                        End If
                    Catch ex As Exception
                    End Try
                Next

                Button1.Text = CStr(LookupResource(103106))
                完成数量 = 0
                文件名 = ""
                序号文本 = ""
                保存路径 = ""

                ' Only when the sender's property matches this resource text is a folder asked for
                ' and a file name taken from the data. Otherwise 文件名 stays empty for every page.
                If CallByName(sender, ResourceLoader.StringResources.GetString(14736), CallType.Get) = LookupResource(101942) Then
                    文件夹对话框 = New FolderBrowserDialog()
                    文件夹对话框.Description = ResourceLoader.StringResources.GetString(104542)
                    文件夹对话框.ShowNewFolderButton = True
                    ' The form is hidden while the dialog is open and shown again whether or not a
                    ' folder was chosen. Cancelling ends the run as a close request does: no page is
                    ' made, and the copy, the bar, the button and screen updating are put back below.
                    Me.Hide()
                    If 文件夹对话框.ShowDialog() = DialogResult.OK Then
                        保存路径 = 文件夹对话框.SelectedPath
                    End If
                    If 保存路径 <> "" Then
                        Me.Show()
                        ' The chosen path is made to end with resource string 17706, which is
                        ' appended when missing, so ExportSheet receives a folder prefix.
                        If Strings.Right(保存路径, 1) <> ResourceLoader.StringResources.GetString(17706) Then
                            保存路径 = 保存路径 & CStr(LookupResource(17706))
                        End If
                    Else
                        Me.Show()
                        _closeRequested = True
                    End If
                End If

                ' Setting TopMost briefly brings the form to the front without leaving it above
                ' other windows.
                Me.TopMost = True
                Me.Show()
                Me.TopMost = False

                ' Each pass is one page starting at list index 当前序号. With indexes 0 to 4 and a
                ' page size of 3, pages start at 0 and 3.
                For 当前序号 = 起始序号 To 结束序号 Step 每页条数
                    If _closeRequested Then Exit For

                    If CallByName(sender, ResourceLoader.StringResources.GetString(14736), CallType.Get) <> ResourceLoader.StringResources.GetString(101942) Then
                        文件名 = ""
                    Else
                        文件名 = CStr(数据表.Range(列字母 & CStr(当前序号 + 数据起始行)).Value)
                        序号文本 = CStr(CDbl(CStr(当前序号)) + 1)
                    End If

                    For 位置 = 0 To 每页条数 - 1
                        ' A locked fill cell ends the run at once with the bar, button and screen
                        ' updating put back.
                        If Not 模板表.Range(单元格数组(位置)).AllowEdit Then
                            MsgBox(CStr(LookupResource(104578)) & 模板表.Range(单元格数组(位置)).Address(False, False) & CStr(LookupResource(104608)), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                            Button1.Text = ResourceLoader.StringResources.GetString(2838)
                            ProgressBar1.Visible = False
                            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                            Return
                        End If
                        填充单元格 = 模板表.Range(单元格数组(位置))
                        ' Positions past the end index repeat the end name. In the example above,
                        ' the second page fills indexes 3 and 4 and then index 4 again, which is
                        ' row 7 when data starts at row 3.
                        If 当前序号 + 位置 > 结束序号 Then
                            填充单元格.Value = 数据表.Range(列字母 & CStr(结束序号 + 数据起始行)).Value
                        Else
                            填充单元格.Value = 数据表.Range(列字母 & CStr(当前序号 + 位置 + 数据起始行)).Value
                        End If
                    Next

                    ' The bar advances once per page and is capped at its maximum, so with a page
                    ' size above 1 it can stop short of full.
                    If ProgressBar1.Value < 结束序号 Then
                        ProgressBar1.Value = ProgressBar1.Value + 1
                    End If
                    ' Pending form messages are processed between pages while screen updating is
                    ' off.
                    Application.DoEvents()
                    Me.Show()

                    ' A failed export stops the loop. 完成数量 counts only the pages that ExportSheet
                    ' reported as done.
                    If ExportSheet(模板表, 文件名, 保存路径, 序号文本) Then
                        完成数量 += 1
                    Else
                        Exit For
                    End If
                Next

                If 原模板表 IsNot Nothing Then
                    ' Alerts are turned off so that deleting the working copy raises no
                    ' confirmation prompt, and then turned back on.
                    ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = False
                    模板表.Delete()
                    ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                    原模板表.Activate()
                End If

                Button1.Text = ResourceLoader.StringResources.GetString(2838)
                ProgressBar1.Visible = False
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                ' The completion message appears only if at least one page was exported.
                If 完成数量 > 0 Then
                    MsgBox(ResourceLoader.StringResources.GetString(104640), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                End If

                Me.TopMost = True
                Me.Show()
                Me.TopMost = False
            Catch ex As Exception
                ' Any error puts back the button text and hides the bar before ExcelHelper.MsgErr
                ' reports the failure.
                Button1.Text = ResourceLoader.StringResources.GetString(2838)
                ProgressBar1.Visible = False
                ExcelTools.ExcelHelper.MsgErr()
            End Try
        End If
    End Sub

End Class
