Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Private Sub OnAboutTableClick(sender As Object, e As RibbonControlEventArgs)
        ' About skips the GetKeyState check and takes its Tag from the string table rather than
        ' from the button.
        Dim bg As New About With {.Tag = StringResources.StringLookup.T6heubNnbQ4(237840)}
        bg.Show()
    End Sub

    Private Sub HideBgGroupOnMatch(sender As Object, e As RibbonControlEventArgs) Handles MainGroup2.DialogLauncherClick
        If ExcelTools.ExcelHelper.ReadSetting("启用辅助") = "False" Then
            MainGroup2.Visible = False
        End If
    End Sub

    Private Sub HideQueryGroupOnMatch(sender As Object, e As RibbonControlEventArgs)
        If ExcelTools.ExcelHelper.ReadSetting("启用辅助") = "False" Then
            ToolsGroup2.Visible = False
        End If
    End Sub

End Class
