' Fills merged cells across a chosen scope of the active Excel workbook, and keeps the form's
' merge-option labels in step with the chosen direction. The fill routine reads the scope from
' four checked options. It gathers merge-area addresses from the used range, the selection, the
' selected sheets or every worksheet, and passes each sheet's list to CopyMergedRangesToSheet. It
' then adds up how many areas that call reports as filled and how many are left. The change
' handler rewrites several control labels when the direction or CG_chk_FBHBNR changes, unless
' _cachedValue converts to True.
Imports System.Security.Cryptography
Imports Microsoft.Office.Interop.Excel
Imports ExcelTools

Partial Public Class ToolboxForm15
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that OnFillModeChanged can name its CheckedChanged event in a Handles
    ''' clause.
    ''' </summary>
    Public WithEvents CG_Opt_HX As System.Windows.Forms.RadioButton
    Public WithEvents OptionMergeFill As System.Windows.Forms.RadioButton

    Private Sub 合并单元格填充值()
        Dim ws As Worksheet
        Dim wb As Workbook
        Dim sheetName As String
        '获取选择的数据区
        Dim colInfo As List(Of String)
        Dim sCount, xCount As Integer
        Dim rgCount, leftCount As Integer
        Dim hd As Boolean
        Try
            If ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub
            ' Passed unchanged to every CopyMergedRangesToSheet call below.
            hd = TC_HLFWB.Checked
            ws = ExcelHelper.ExcelApp.ActiveSheet
            wb = ExcelHelper.ExcelApp.ActiveWorkbook
            ' An unsaved workbook gets a yes/no prompt warning that the fill cannot be undone, and
            ' any answer other than Yes aborts.
            If wb.Saved = False Then
                If MsgBox("当前工作簿尚未保存,填充后无法撤销,是否继续？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "提示") <> MsgBoxResult.Yes Then Exit Sub
            End If

            ' Used only in the messages; if several options are checked, the last one tested here
            ' supplies the text.
            sheetName = ""
            If TC_R1.Checked Then sheetName = TC_R1.Text
            If TC_R2.Checked Then sheetName = TC_R2.Text
            If TC_R3.Checked Then sheetName = TC_R3.Text
            If TC_R4.Checked Then sheetName = TC_R4.Text

            colInfo = New List(Of String)
            sCount = 0
            rgCount = 0
            xCount = 0
            leftCount = 0

            If ExcelHelper.IsDirty Then
                If wb.ProtectStructure Then
                    MsgBox("工作簿已经被保护,无法插入和删除工作表！", MsgBoxStyle.Information, "提示")
                    Exit Sub
                End If
            End If

            ' For the active-sheet scopes, an empty address list or a protected sheet stops the
            ' whole run with a message.
            If TC_R1.Checked OrElse TC_R2.Checked Then
                If TC_R2.Checked Then
                    If TypeName(ExcelHelper.ExcelApp.Selection) <> "Range" Then
                        MsgBox("请先选择要操作的单元格区域！", MsgBoxStyle.Information, "提示")
                        Exit Sub
                    End If
                    colInfo = ExcelHelper.GetMergeAreaAddresses(ExcelHelper.ExcelApp.Selection)
                End If
                If TC_R1.Checked Then
                    colInfo = ExcelHelper.GetMergeAreaAddresses(ws.UsedRange)
                End If
                If colInfo.Count = 0 Then
                    MsgBox(sheetName & "中没有找到合并单元格！", MsgBoxStyle.Information, "提示")
                    Exit Sub
                End If
                If ws.ProtectContents = True Then
                    MsgBox("工作表已被保护，无法执行操作！", MsgBoxStyle.Information, "提示")
                    Exit Sub
                End If
                sCount = CopyMergedRangesToSheet(ws, colInfo, hd)
                ' Areas not reported as filled count as remaining, so 10 addresses with 7 filled
                ' leave 3.
                rgCount = colInfo.Count - sCount
            End If

            If TC_R3.Checked Then
                ' Only worksheets among the sheets selected in the workbook's first window are
                ' processed, and other sheet types are skipped.
                For Each sh As Object In wb.Windows(1).SelectedSheets
                    If Not (sh.Type = XlSheetType.xlWorksheet) Then Continue For
                    ws = sh
                    colInfo = ExcelHelper.GetMergeAreaAddresses(ws.UsedRange)
                    If colInfo.Count <= 0 Then Continue For
                    ' A protected sheet is skipped silently, so its merged cells add to neither
                    ' total.
                    If ws.ProtectContents = False Then
                        xCount = CopyMergedRangesToSheet(ws, colInfo, hd)
                        leftCount = colInfo.Count - xCount
                        ' Totals build up across sheets: one sheet filling 4 of 5 and another
                        ' filling 2 of 2 give 6 filled and 1 remaining.
                        sCount = sCount + xCount
                        rgCount = rgCount + leftCount
                    End If
                Next
            End If

            If TC_R4.Checked Then
                For Each ws In wb.Worksheets
                    colInfo = ExcelHelper.GetMergeAreaAddresses(ws.UsedRange)
                    If colInfo.Count <= 0 Then Continue For
                    If ws.ProtectContents = False Then
                        xCount = CopyMergedRangesToSheet(ws, colInfo, hd)
                        leftCount = colInfo.Count - xCount
                        sCount = sCount + xCount
                        rgCount = rgCount + leftCount
                    End If
                Next
            End If

            MsgBox(String.Format("共已填充" & sheetName & "中的合并单元格{0}个,剩余合并单元格{1}个!", sCount, rgCount), MsgBoxStyle.Information, "提示")
        Catch ex As Exception
            ' Any failure in the Excel calls or in the copy helper ends the run with the shared
            ' error message instead of the summary.
            ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub OnFillModeChanged(sender As Object, e As EventArgs) Handles CG_Opt_ZX.CheckedChanged, CG_Opt_HX.CheckedChanged, CG_chk_FBHBNR.CheckedChanged
        ' A truthy _cachedValue suppresses relabelling, and every label keeps its current text.
        If CBool(_cachedValue) Then Exit Sub

        ' CG_Opt_LX takes the same-content wording while CG_chk_FBHBNR is checked and the
        ' by-column wording otherwise, and the other labels switch to column wording.
        If CG_Opt_ZX.Checked Then
            If CG_chk_FBHBNR.Checked Then
                CG_Opt_LX.Text = "合并相同内容"
            Else
                CG_Opt_LX.Text = "按列合并"
            End If
            CG_chk_FBHBNR.Text = "逐列分别合并"
            OptionMergeFill.Text = "按列合并空白"
            CG_chk_FBHBKZ.Text = "逐列分别合并"
        End If

        ' This mirrors the column branch with row wording; relabelling CG_chk_FBHBNR does not
        ' change its checked state.
        If CG_Opt_HX.Checked Then
            If CG_chk_FBHBNR.Checked Then
                CG_Opt_LX.Text = "合并相同内容"
            Else
                CG_Opt_LX.Text = "按行合并"
            End If
            CG_chk_FBHBNR.Text = "逐行分别合并"
            OptionMergeFill.Text = "按行合并空白"
            CG_chk_FBHBKZ.Text = "逐行分别合并"
        End If
    End Sub

End Class
