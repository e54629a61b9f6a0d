' Ribbon handlers that open the item, properties, report and settings forms without blocking
' Excel. Each one sets the form's Tag to a property of the clicked control, read late-bound by the
' name from GetHelperItem(60378). As in the other handlers, a negative key state for code 17 opens
' a MessageDialog tagged the same way and skips the target form. Unlike the error and workbook
' handlers, none of these checks for an open workbook first. The three properties handlers share
' the PropertiesForm class and differ only in caption and, for the third, a visible Frame2.
Imports Microsoft.Office.Tools
Imports Microsoft.Office.Tools.Ribbon
Imports WorkbookHelpers

Partial Public Class ToolboxRibbon
    Private Sub 打开项目窗体(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' Exit Sub keeps the target form from also opening after the dialog is shown.
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim frm As New MessageDialog With {.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)}
            frm.Show()
            Exit Sub
        End If
        Dim itmForm As New ItemForm
        itmForm.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)
        itmForm.Show()
    End Sub

    Private Sub 打开属性窗体1(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim frm As New MessageDialog
            frm.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)
            frm.Show()
            Exit Sub
        End If
        Dim propForm As New PropertiesForm With {.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)}
        ' The caption is the only thing that sets this window apart from the other two properties
        ' handlers.
        propForm.Text = GetHelperItem(224730)
        propForm.Show()
    End Sub

    Private Sub 打开属性窗体2(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim frm As New MessageDialog With {.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)}
            frm.Show()
            Exit Sub
        End If
        Dim propForm As New PropertiesForm With {.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)}
        propForm.Text = GetHelperItem(224748)
        propForm.Show()
    End Sub

    Private Sub 打开属性窗体3(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim frm As New MessageDialog With {.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)}
            frm.Show()
            Exit Sub
        End If
        Dim propForm As New PropertiesForm With {.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)}
        propForm.Text = GetHelperItem(224766)
        ' Frame2 is made visible before Show, so the form first appears with that frame on screen;
        ' the other two handlers leave it at its designer setting.
        propForm.Frame2.Visible = True
        propForm.Show()
    End Sub

    Private Sub 打开报表窗体(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim frm As New MessageDialog With {.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)}
            frm.Show()
            Exit Sub
        End If
        Dim rptForm As New ReportForm
        rptForm.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)
        rptForm.Show()
    End Sub

    Private Sub 打开设置窗体(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim frm As New MessageDialog With {.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)}
            frm.Show()
            Exit Sub
        End If
        Dim setForm As New SettingsForm With {.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)}
        setForm.Show()
    End Sub

End Class
