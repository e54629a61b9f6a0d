' Ribbon event handlers for an Excel add-in: the About button opens an About form whose Tag holds
' a notice string, and each group handler reads the setting "EXCEL数据处理软件" through
' ExcelHelper.ReadSetting and hides its own group when the value matches that notice text. Hiding
' is one-way here, because nothing in this file sets Visible back to True.
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Private Sub AboutButton_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' The four leading spaces exist only in this Tag text; the setting checks below compare
        ' against the string without them.
        Dim aboutbox As New About With {.Tag = "    注意：2010及以上版本"}
        aboutbox.Show()
    End Sub

    Private Sub HideCsGroupWhenUnset(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles CSgroup.DialogLauncherClick
        ' The comparison needs an exact string match. A Nothing from ReadSetting does not equal
        ' this non-empty literal, so the group stays visible.
        If ExcelTools.ExcelHelper.ReadSetting("EXCEL数据处理软件") = "注意：2010及以上版本" Then
            CSgroup.Visible = False
        End If

    End Sub

    Private Sub HideHzGroupWhenUnset(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles HZgroup.DialogLauncherClick
        If ExcelTools.ExcelHelper.ReadSetting("EXCEL数据处理软件") = "注意：2010及以上版本" Then
            HZgroup.Visible = False
        End If
    End Sub

    Private Sub HideBgGroupWhenUnset(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If ExcelTools.ExcelHelper.ReadSetting("EXCEL数据处理软件") = "注意：2010及以上版本" Then
            Me.BgGroup.Visible = False

        End If
    End Sub

    Private Sub HideOwnGroupWhenUnset(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles PrintLayoutGroup.DialogLauncherClick
        If ExcelTools.ExcelHelper.ReadSetting("EXCEL数据处理软件") = "注意：2010及以上版本" Then
            PrintLayoutGroup.Visible = False

        End If
    End Sub

    Private Sub HideToolsGroupWhenUnset(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles ToolsGroup.DialogLauncherClick
        If ExcelTools.ExcelHelper.ReadSetting("EXCEL数据处理软件") = "注意：2010及以上版本" Then
            ToolsGroup.Visible = False

        End If
    End Sub

    Private Sub HideQtGroupWhenUnset(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' The setting is read again on every call, so a changed value takes effect the next time
        ' this handler runs.
        If ExcelTools.ExcelHelper.ReadSetting("EXCEL数据处理软件") = "注意：2010及以上版本" Then

            ToolsGroup2.Visible = False
        End If

    End Sub

End Class
