' Ribbon click handlers that open the error form or the workbook form without blocking Excel. When
' the key state for code 17 reads negative, each handler opens a MessageDialog instead. Otherwise
' it needs at least one open workbook before it creates its form. Each form gets in Tag a property
' of the clicked control, read by the name that GetHelperItem(60378) returns.
Imports Microsoft.Office.Interop
Imports WorkbookHelpers

Partial Public Class ToolboxRibbon
    Private Sub 打开错误窗体(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim frm As New MessageDialog
            frm.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)
            frm.Show()
            Exit Sub
        End If
        ' This check runs only after the key-state branch, so the MessageDialog still opens when
        ' no workbook is loaded.
        If AddInHelpers._excelApp.Workbooks.Count = 0 Then
            MsgBox(GetHelperItem(235806), vbCritical, GetHelperItem(1270))
            Exit Sub
        End If
        Dim errForm As New ErrorForm With {.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)}
        errForm.Show()
    End Sub

    Private Sub 打开工作簿窗体(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim frm As New MessageDialog With {.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)}
            frm.Show()
            Exit Sub
        End If
        If AddInHelpers._excelApp.Workbooks.Count = 0 Then
            MsgBox(GetHelperItem(235806), vbCritical, GetHelperItem(1270))
            Exit Sub
        End If
        Dim wbForm As New WorkbookForm With {.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)}
        wbForm.Show()
    End Sub
End Class
