' Ribbon button handlers that each open a tool window. Each handler reads GetKeyState(17): a
' result of zero or more opens the tool form, and a negative result opens a MessageDialog instead.
' On both branches the new form's Tag receives one property of the clicked control, read by name
' through CallByName.
Imports Microsoft.Office.Tools.Ribbon


Public Class ExcelToolboxRibbon

    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    ' Button34: the 功能对照表 dispatcher (ExcelToolboxRibbon.FeatureTableByName.vb) sends GetButton34(Me), that is Button34, here.
    ' SortForm is the 工作表排序 window, ExcelToolboxForm15.
    Private Sub OpenSortFormFromSender(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button34.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim form As New ExcelToolboxForm15
            ' The property name comes from StringLookup entry 65958 and is resolved late-bound, so
            ' a sender without that property makes CallByName throw at run time.
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            ' Show is modeless, so the handler returns at once and repeated clicks can leave
            ' several copies open.
            form.Show()
        Else
            Dim form As New MessageDialog
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        End If
    End Sub

    ' 另存为DBF文件: moved from ExcelToolboxRibbon.SenderForms.Out.vb now that ToolboxForm17 (the DBF export wizard its
    ' PreviewForm was joined to) is in the build.
    Private Sub OpenPreviewFormFromSender(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles 另存为DBF文件.Click
        ' The same key check and Tag hand-off as the sort handler, here opening ToolboxForm17.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim form As New ToolboxForm17
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        Else
            Dim form As New MessageDialog
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        End If
    End Sub

    ''' <summary>
    ''' This follows the same pattern with PLDY as the tool form.
    ''' </summary>
    Private Sub OpenTableFormFromSender(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim form As New PLDY
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        Else
            Dim form As New MessageDialog
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        End If
    End Sub
End Class
