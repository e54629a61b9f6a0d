Imports Microsoft.Office.Interop
Imports Office = Microsoft.Office.Core
Imports Microsoft.Office.Tools.Ribbon
Imports System.Drawing.Imaging
Imports Microsoft.Win32
Imports EXCEL必备工具箱.ExcelToolboxRibbon

Partial Public Class ExcelToolboxRibbon

    ''' <summary>
    ''' Clears the stored attachment save path and then refreshes. The first check runs before the
    ''' workbook count, so its dialog opens even when no workbook is open.
    ''' </summary>
    Private Sub OnRefreshButtonClick(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles SeptenaryButton.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim f2 As New MessageDialog With {.Tag = b.Tag}
            f2.Show()
            Exit Sub
        End If
        If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
            MsgBox("没有要处理的表格，操作停止", MsgBoxStyle.Critical, "提示")
            Exit Sub
        End If
        ' OnPathButtonClick treats an empty value as unset and writes its prompt text back on its
        ' next run.
        ExcelTools.ExcelHelper.WriteSetting("eelbx附加保存路径", "")
        ' Turned on before RefreshState, so the refreshed state is drawn.
        ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
        RefreshState()
    End Sub

End Class
