' Unmerges each merged area met by the selection inside the used range and writes the area's
' first-cell value into every cell it covered. The handler checks a held key, sheet protection and
' selection type first, collects distinct merge addresses, and backs up the range before changing
' anything so the undo entry recorded at the end has something to restore.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon
    Inherits RibbonBase

    Private Sub FillMergedCellValues(b As Object, e As RibbonControlEventArgs)
        Dim r As Excel.Range
        Dim RR As Excel.Range
        Dim i As Integer
        Dim k As Integer
        Dim dw As String
        Dim dwg As Boolean
        Dim dzq() As String
        ' GetKeyState returns a negative value while the key is down; in that case a dialog is
        ' shown instead of running the command.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim aa As New MessageDialog With {.Tag = CallByName(b, StringLookup.GetString(46414), CallType.Get)}
            aa.Show()
            Exit Sub
        End If
        Try
            Dim sr As String = ""
            Dim myxlapp As Excel.Application = ExcelTools.ExcelHelper.ExcelApp
            Dim myWs As Excel.Worksheet = myxlapp.ActiveSheet
            If myWs.ProtectContents Then
                MsgBox("检查到当前工作表有保护，""与""操作无法执行.", MsgBoxStyle.Information, StringLookup.GetString(652))
                Exit Sub
            End If
            If TypeName(myxlapp.Selection) <> StringLookup.GetString(13276) Then Exit Sub
            r = myxlapp.Intersect(myxlapp.Selection, myWs.UsedRange)
            If r Is Nothing Then
                Exit Sub
            End If
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(r, 0)
            ' Addresses are stored from index 1 and the last slot is always kept empty, so UBound
            ' = 1 later means nothing was found.
            ReDim dzq(1)
            For Each RR In r
                ' Every cell of a merged block reports its whole MergeArea, e.g. each of A1..B2
                ' gives "A1:B2", so the search below stores it once.
                If RR.MergeCells Then
                    dw = RR.MergeArea.Address(False, False)
                    dwg = False
                    k = UBound(dzq)
                    For i = 1 To k
                        If dzq(i) = dw Then
                            dwg = True
                            Exit For
                        End If
                    Next
                    If dwg = False Then
                        dzq(UBound(dzq)) = dw
                        ReDim Preserve dzq(UBound(dzq) + 1)
                    End If
                End If
            Next
            If UBound(dzq) = 1 Then
                MsgBox("没有找到合并单元格，不需要拆分.", MsgBoxStyle.Information, StringLookup.GetString(652))
                Exit Sub
            End If
            Dim hcqk As String
            For i = 1 To UBound(dzq) - 1
                r = myxlapp.Range(dzq(i))
                hcqk = CStr(CallByName(r.Cells(1), StringLookup.GetString(195950), CallType.Get))
                sr = TryCast(r.NumberFormatLocal, String)
                ' Text format keeps the copied value from being reinterpreted when written back as
                ' a formula.
                r.NumberFormatLocal = "@"
                r.UnMerge()
                For Each RR In r
                    RR.Formula = hcqk
                Next
                ' Only a format that came back as a non-empty string is restored.
                If sr <> "" Then
                    r.NumberFormatLocal = sr
                End If
            Next
            myxlapp = Nothing
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation("合并区域转换")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, StringLookup.GetString(652))
        End Try
    End Sub

End Class
