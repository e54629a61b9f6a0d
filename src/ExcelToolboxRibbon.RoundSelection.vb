' Rounds the numeric cells of the current selection to a user-chosen number of decimal places when
' the ribbon button is clicked. The selection is clipped to the used range and backed up through
' UndoRecord before any edit, and the operation is recorded afterward. Constants are replaced by
' their rounded value, formulas are wrapped in ROUND, and each changed cell gets a matching number
' format.
Imports AppContext
Imports RangeHelper
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Private Sub RoundSelectedCells(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles SrButton.Click
        Dim c As Microsoft.Office.Interop.Excel.Range
        ' A negative GetKeyState(17) result opens a MessageDialog carrying the button's Tag
        ' instead of rounding anything.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim x As New MessageDialog()
            x.Tag = b.Tag
            x.Show()
            Exit Sub
        End If
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox("Excel中未打开任何工作簿！", MsgBoxStyle.Critical, "【CYVORIA】提示")
                Exit Sub
            End If
            Dim zongdan As Microsoft.Office.Interop.Excel.Range
            Dim rs As String
            Dim xs As Integer
            Dim a As Double
            With ExcelTools.ExcelHelper.ExcelApp
                If TypeName(.Selection) <> "Range" Then
                    MsgBox("请先选取单元格区域！", MsgBoxStyle.Critical, "【CYVORIA】提示")
                    Exit Sub
                End If

                ' Clipping to UsedRange skips empty cells outside it; a selection lying wholly
                ' outside gives Nothing.
                zongdan = .Intersect(.Selection, .ActiveSheet.UsedRange)
                If zongdan Is Nothing = True Then
                    MsgBox("鼠标所选的有效区域，请先选取一个单元格！", MsgBoxStyle.Critical, "【CYVORIA】提示")
                    Exit Sub
                End If
                rs = InputBox("以下生成是以单元格为单位计算的，如果小数位超过1位时会四舍五入，" + vbCrLf + _
                              "如要求以数值计算时，应取消金额前面的等号““=””", "四舍五入", CStr(2))
                If rs = "" Then Exit Sub
                ' Val reads the leading number and the Integer conversion rounds it, so "2.7"
                ' gives 3 and "abc" gives 0.
                xs = Val(rs)
                If xs < 0 Then
                    MsgBox("取小数位不能小于0！", MsgBoxStyle.Critical, "【CYVORIA】提示")
                    Exit Sub
                End If
                .ScreenUpdating = False
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(zongdan, 0)
                For Each c In zongdan
                    ' Only cells whose value is a Double are touched; text, dates, booleans and
                    ' empty cells are skipped.
                    If InStr("Double", TypeName(c.Value)) > 0 Then  '金额，不是字符
                        If Left(c.Formula, 1) <> "=" Then  '不是公式
                            a = .WorksheetFunction.Round(c.Value, xs)
                            c.Value = a
                        Else
                            rs = c.Formula
                            rs = Right(rs, Len(rs) - 1)     '公式前的等号不用计算
                            ' For example, =A1*B1 with 2 places becomes =ROUND(A1*B1,2); running
                            ' it again nests another ROUND.
                            c.Formula = "=ROUND(" & rs & "," & CStr(xs) & ")"
                        End If
                        If xs = 0 Then
                            c.NumberFormatLocal = "常规"
                        Else
                            rs = New String("0"c, xs)
                            ' With 3 places the format becomes "0.000".
                            c.NumberFormatLocal = "0." & rs  '原数显示格式
                        End If
                    End If
                Next
                .ScreenUpdating = True
            End With
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation("将选取区域数值四舍五入")
            MsgBox("转化成功！", MsgBoxStyle.Information, "【CYVORIA】提示")
        Catch ex As Exception
            ' ScreenUpdating was switched off before the loop, so it is restored here when an
            ' error interrupts it.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            MsgBox(ex.Message, MsgBoxStyle.Information, "【CYVORIA】提示")
        End Try
    End Sub

End Class
