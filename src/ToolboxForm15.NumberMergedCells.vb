' Numbers the first column of the active Excel selection in sequence, starting from the value of
' XH_N1. Each merged area gets one number and each unmerged cell gets its own. Before writing, the
' sub checks that a workbook is open, checks the selection's type name, rejects a selection
' spanning every sheet row, and requires the range to be editable. Screen updating is off during
' the loop, and the operation is then recorded for undo.
Imports Microsoft.Office.Interop.Excel

Partial Public Class ToolboxForm15
    Inherits System.Windows.Forms.Form

    Private Sub HandleLinkLabelClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles XH_SL.LinkClicked
    End Sub

    '***合并单元格序号编号***
    Public Sub 合并单元格编写序号()
        Dim myapp As Microsoft.Office.Interop.Excel.Application
        Dim myzone As Microsoft.Office.Interop.Excel.Range
        Dim hangshu As Integer
        Dim aHBList As List(Of String)
        Dim isMergedR As Microsoft.Office.Interop.Excel.Range
        Dim i As Integer, j As Integer
        Dim sss As String
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox("[提示1]", vbCritical, "警告")
                Exit Sub
            End If
            myapp = ExcelTools.ExcelHelper.ExcelApp
            If TypeName(myapp.Selection) <> "[类型]" Then
                MsgBox("[提示2]", vbCritical, "警告")
                Exit Sub
            End If
            myzone = myapp.Selection
            ' Only the selection's first column is numbered; any other selected columns are left
            ' unchanged.
            myzone = myzone.Columns(1)
            Dim temp As Worksheet = myzone.Parent
            ' A range covering every row of the sheet, such as a whole column, is refused because
            ' the loop would visit each sheet row.
            If myzone.Rows.Count = GetRangeCount(temp.Rows) Then
                MsgBox("[提示3]", vbCritical, "警告")
                Exit Sub
            End If
            If Not myzone.AllowEdit Then
                MsgBox("先全选行或列再使用此功能！", vbCritical + vbOKOnly, "警告")
                Exit Sub
            End If
            hangshu = CInt(XH_N1.Value)
            aHBList = New List(Of String)
            isMergedR = Nothing
            sss = ""
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            j = GetRangeCount(myzone.Rows)  '使用此变量保存提高速度.
            i = 1
            Do While i <= j
                isMergedR = myzone.Cells(i)
                ' A merged cell is widened to its whole merge area, so every cell of that merge
                ' yields the same address.
                If CBool(isMergedR.MergeCells) Then
                    isMergedR = isMergedR.MergeArea
                End If
                sss = isMergedR.Address(False, False, XlReferenceStyle.xlA1)
                ' With a merge covering A2:A4, rows 2, 3 and 4 all give "A2:A4", so only row 2
                ' writes a number and the counter rises once.
                If Not aHBList.Contains(sss) Then
                    isMergedR.Value = hangshu  '单元格上加上序号
                    hangshu += 1
                    aHBList.Add(sss)
                End If
                i += 1
            Loop
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation("[提示4]")
            MsgBox("[提示5]", vbInformation, "警告")
            myapp = Nothing
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
