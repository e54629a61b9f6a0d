' Converts numbers stored as text in the trimmed selection into real numbers, after backing up
' that range for undo. A Yes/No/Cancel prompt picks the mode. A negative GetKeyState(17) result
' skips conversion and instead shows a MessageDialog carrying the clicked control's Tag.
Imports AppContext
Imports RangeHelper
Imports Microsoft.Office.Tools.Ribbon
Imports System.Windows.Forms
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ExcelToolboxRibbon
    Inherits RibbonBase

    Private Sub ProcessSelectedCells(ByVal b As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Try
                Dim xlapp As Excel.Application = ExcelTools.ExcelHelper.ExcelApp
                If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub
                Dim obj As Excel.Worksheet = xlapp.ActiveSheet
                ' Charts, shapes or other non-range selections end the handler without changes.
                If TypeName(xlapp.Selection) <> "Range" Then Exit Sub
                If obj.ProtectContents Then MsgBox("选定单元格在有保护的工作表中，不可进行本项操作。请按 ENTER 键关闭消息框。", MsgBoxStyle.Information, "注意") : Exit Sub
                Dim Tr As Excel.Range = ExcelTools.ExcelHelper.TrimRange(xlapp.Selection, 3)
                '批量转换文字型数字
                If Tr Is Nothing Then Exit Sub
                ' MsgBox returns 6 for Yes, 7 for No and 2 for Cancel, and only Cancel stops here.
                Dim RA As Integer = MsgBox("Yes---批量转换全局文字型数字；" + vbCrLf + vbCrLf + "NO---批量转换提取范围内文字型数字！", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "注意")
                If RA = 2 Then Exit Sub
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
                ' The backup is taken before any cell is written, so it holds the original values.
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(Tr, 0)
                Dim cell As Excel.Range, V
                For Each cell In Tr
                    V = cell.Value
                    If RA = 6 Then
                        Select Case TypeName(V)
                            Case "String"
                                ' Example: " 12 " plus a non-printing character becomes "12" after
                                ' Clean and Trim, passes IsNumeric, and is stored as 12.
                                V = ExcelTools.ExcelHelper.ExcelApp.WorksheetFunction.Clean(V)
                                V = Trim(V)
                                If IsNumeric(V) Then
                                    V = Replace(V, "'", "")
                                    cell.Value = CDbl(V)
                                End If
                            Case Else
                                ' Non-string values are written back through Formula so Excel
                                ' re-enters them.
                                cell.Formula = cell.Value
                        End Select
                    Else
                        If IsNumeric(V) Then
                            ' Multiplying by 1 turns a numeric-looking value into a number.
                            cell.Value = 1 * V
                        Else
                            cell.Formula = cell.Value
                        End If
                    End If
                Next cell
                xlapp = Nothing
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                ExcelTools.ExcelHelper.UndoRecord.RecordOperation("文字型数字已转换。")
            Catch ex As Exception
                ' A failure skips the normal restore, so screen updating is turned back on here.
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                MsgBox(ex.Message, MsgBoxStyle.Information, "注意")
            End Try
        Else
            Dim RA As MessageDialog = New MessageDialog
            RA.Tag = b.Tag
            RA.Show()
        End If
    End Sub

End Class
