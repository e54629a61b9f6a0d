Imports AppHost

''' <summary>
''' Every handler follows one pattern: check the licence with the same argument, then open a new
''' modeless window with Show. Nothing tracks an open window, so repeated clicks open separate
''' copies.
''' </summary>
Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    ' The lookup window is VlookupDialog (查找引用). No control or dispatcher in any version names this
    ' handler, so no button reaches it yet.
    Private Sub ShowLookupDialog(sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim frm As New VlookupDialog
            frm.Tag = sender.Image
            frm.Show()
        Else
            Dim frm As New MessageDialog
            frm.Tag = sender.Image
            frm.Show()
        End If
    End Sub
    ' Button17: both 功能对照表 dispatchers (ExcelToolboxRibbon.FeatureTableByMessages.vb, ToolboxRibbon.Dispatcher.vb) send its clicks to the icon window.
    Private Sub ShowIconForm(sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button17.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim frm As New RibbonIco
            frm.Tag = sender.Image
            frm.Show()
        Else
            Dim frm As New MessageDialog
            frm.Tag = sender.Image
            frm.Show()
        End If
    End Sub
End Class
