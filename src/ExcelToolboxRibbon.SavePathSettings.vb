' Ribbon click handlers that, unless GetKeyState returns a negative value for key 17, work on
' stored Excel settings or open a window. With a negative value, each handler instead opens a
' MessageDialog carrying the clicked control's Tag. The two settings handlers need an open
' workbook and show a critical message box otherwise. After changing settings they call
' RefreshState.
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon
    Inherits RibbonBase

    Private Sub ExportSelectionToSheet(sender As Object, e As RibbonControlEventArgs)
        Dim value As String
        ' This test runs before the workbook count, so the dialog opens even when no workbook is
        ' open.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim itemDialog As New MessageDialog()
            itemDialog.Tag = sender.Tag
            itemDialog.Show()
            Exit Sub
        End If
        If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
            MsgBox(ResourceStrings.Messages.GetString(241056), MsgBoxStyle.Critical, ResourceStrings.Messages.GetString(572))
            Exit Sub
        End If
        ' Each of the two settings gets a fallback string only when it reads back empty. A
        ' non-empty value is written back unchanged.
        value = CStr(ExcelTools.ExcelHelper.ReadSetting(ResourceStrings.Messages.GetString(223812)))
        If value = "" Then
            value = ResourceStrings.Messages.GetString(252032)
        End If
        ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.Messages.GetString(223812), value)
        value = ""
        value = ExcelTools.ExcelHelper.ReadSetting(ResourceStrings.Messages.GetString(251608))
        If value = "" Then
            value = ResourceStrings.Messages.GetString(251630)
        End If
        ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.Messages.GetString(251608), value)
        RefreshState()
    End Sub

    Private Sub RefreshScreenAndReport(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim itemDialog As New MessageDialog()
            itemDialog.Tag = sender.Tag
            itemDialog.Show()
        ElseIf ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count <> 0 Then
            ' Empties the same setting that ExportSelectionToSheet fills, then switches screen
            ' updating back on.
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.Messages.GetString(223812), "")
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            RefreshState()
        Else
            MsgBox(ResourceStrings.Messages.GetString(241056), MsgBoxStyle.Critical, ResourceStrings.Messages.GetString(572))
        End If
    End Sub

    ''' <summary>ButtonTen (汇总版): the 功能对照表 dispatcher (FeatureTableByMessages) sends it here; it opens the mail settings window.</summary>
    Private Sub ShowMailSetupAndSummary(sender As Object, e As RibbonControlEventArgs) Handles ButtonTen.Click
        ' The test is inverted compared with the other handlers: a non-negative state opens
        ' MailSetup. There is no workbook check.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim mailDialog As New MailSetup() With {.Tag = sender.Tag}
            mailDialog.Show()
        Else
            Dim itemDialog As New MessageDialog() With {.Tag = sender.Tag}
            itemDialog.Show()
        End If
    End Sub
End Class
