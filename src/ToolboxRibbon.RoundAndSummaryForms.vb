' Ribbon click handlers that open the add-in's forms or round the selected cells. Each handler
' first checks GetKeyState(17). When it returns a negative value, the handler shows a
' MessageDialog carrying the clicked control's Tag and stops. Otherwise the handler opens its own
' form, passing the same Tag along. RoundSelectedCells works on the part of the selection that
' lies inside the active sheet's used range.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Private Sub OpenPrimaryForm(sender As System.Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim myform As New MessageDialog() With {.Tag = sender.Tag}
            myform.Show()
            Exit Sub
        End If
        Try
            ' PreviewForm is opened only when at least one workbook is open; any exception is
            ' shown in a message box rather than escaping the ribbon event.
            If WorkbookHelpers.AddInHelpers._excelApp.Workbooks.Count = 0 Then MsgBox("必须打开工作簿才能使用此功能!", vbCritical, "提示") : Exit Sub
            Dim mypldy As New PreviewForm
            mypldy.Tag = sender.Tag
            mypldy.Show()
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, "提示")
        End Try

    End Sub

    Private Sub OpenPanelForm(sender As System.Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim myform As New MessageDialog() With {.Tag = sender.Tag}
            myform.Show()
            Exit Sub
        End If
        Dim 专用设定 As New PanelForm() With {.Tag = sender.Tag}
        专用设定.Instance(Me)

        专用设定.Show()
    End Sub

    Private Sub ShowMixedForms(sender As System.Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim myform As New MessageDialog
            myform.Tag = sender.Tag
            myform.Show()
            Exit Sub
        End If
        Dim detail As New DetailForm2
        detail.Tag = sender.Tag
        detail.Show()
    End Sub

    Private Sub ShowSummaryOrTaggedForm(sender As System.Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim myform As New MessageDialog
            myform.Tag = sender.Tag
            myform.Show()
            Exit Sub
        End If
        Dim summary As New SummaryForm
        summary.Tag = sender.Tag
        summary.Show()
    End Sub

    Private Sub RoundSelectedCells(sender As System.Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim myform As New MessageDialog
            myform.Tag = sender.Tag
            myform.Show()
            Exit Sub
        End If
        Try
            If WorkbookHelpers.AddInHelpers._excelApp.Workbooks.Count = 0 Then MsgBox("必须打开工作簿才能使用此功能!", vbCritical, "提示") : Exit Sub

            Dim KK As Excel.Application = WorkbookHelpers.AddInHelpers._excelApp
            If TypeName(KK.Selection) <> "Range" Then MsgBox("请您先选择一个单元格", vbCritical + vbOKOnly, "提示") : Exit Sub
            ' Limiting the selection to UsedRange stops a whole-column selection from looping over
            ' unused rows; Nothing means the selection lies entirely outside the used range.
            Dim ACR As Excel.Range = KK.Intersect(KK.Selection, KK.ActiveSheet.UsedRange)
            If ACR Is Nothing Then MsgBox("请选择正确的数据区域", vbCritical, "提示") : Exit Sub
            Dim aa As String = InputBox("请输入要取小数的位数", "提示", 2)
            ' Cancelling the input box returns an empty string, which ends the command without
            ' changing anything.
            If aa = "" Then Exit Sub
            ' Val reads only the leading number, so "abc" becomes 0 and rounds to whole numbers,
            ' while "2.7" becomes 3 after CInt.
            Dim a1 As Integer = CInt(Val(aa))
            If a1 < 0 Then MsgBox("您输入的数学非法,请输入一个整数", vbCritical, "提示") : Exit Sub
            KK.ScreenUpdating = False
            SheetHelpers.RangeHelper.hFcIBiDmDc(ACR, 0)
            Dim A4 As Excel.Range
            For Each A4 In ACR
                ' Only cells whose value is a Double or Single are changed; text, empty cells and
                ' other value types are skipped.
                If InStr("Double,Single", TypeName(A4.Value)) > 0 Then '只有是数值型才转换
                    ' Constants are replaced by their rounded value. A formula is wrapped instead,
                    ' so "=A1*3" with 2 places becomes "=Round(A1*3,2)" and stays live. Running
                    ' the command again wraps it a second time.
                    If Left(A4.Formula, 1) <> "=" Then
                        Dim r As Double = KK.WorksheetFunction.Round(A4.Value, a1)
                        A4.Value = r
                    Else
                        Dim AA7 As String
                        AA7 = A4.Formula
                        AA7 = Right(AA7, Len(AA7) - 1)
                        A4.Formula = "=Round(" & AA7 & "," & a1 & ")"
                    End If
                    ' The display format matches the rounding, so 3 places gives "0.000" and 0
                    ' places gives "0".
                    If a1 <> 0 Then
                        Dim zeros As String = New String("0"c, a1)
                        A4.NumberFormatLocal = "0." & zeros
                    Else
                        A4.NumberFormatLocal = "0"
                    End If
                End If
            Next
            KK.ScreenUpdating = True
            KK = Nothing
            MsgBox("数据已全部转换完成", vbInformation, "提示")
        Catch ex As Exception
            ' Screen updating is turned back on here as well, so an error partway through the loop
            ' does not leave Excel's screen frozen.
            If WorkbookHelpers.AddInHelpers._excelApp IsNot Nothing Then WorkbookHelpers.AddInHelpers._excelApp.ScreenUpdating = True
            MsgBox(ex.Message, vbInformation, "提示")
        End Try

    End Sub

    Private Sub ShowTaggedForms(sender As System.Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim myform As New MessageDialog() With {.Tag = sender.Tag}
            myform.Show()
            Exit Sub
        End If
        Dim listForm As New ListForm2() With {.Tag = sender.Tag}
        listForm.Show()

    End Sub

End Class
