Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon

    ''' <summary>重组工作簿: opens the 工作表排序 window (ExcelToolboxForm15), named SortForm here. Moved from
    ''' ExcelToolboxRibbon.ToolWindows.vb, whose other targets are declared nowhere; the dispatcher in
    ''' ExcelToolboxRibbon.FeatureTableByMessages.vb sends this button's clicks here.</summary>
    Private Sub ShowSortOptions(sender As Object, e As RibbonControlEventArgs) Handles 重组工作簿.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim sort As New ExcelToolboxForm15()
            sort.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)
            sort.Show()
        Else
            Dim infoForm As New MessageDialog()
            infoForm.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)
            infoForm.Show()
        End If
    End Sub

    ''' <summary>表格拆分 2代: the designer wires PasteButton to OnTableSplitClick, which no file held; it
    ''' opens the table-split window, ExcelToolboxForm6 (常规分割 and 快速分割). Ctrl+click shows the
    ''' help window, as the other buttons do.</summary>
    Private Sub OnTableSplitClick(sender As Object, e As RibbonControlEventArgs) Handles PasteButton.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Call New ExcelToolboxForm6().Show()
        Else
            Call New MessageDialog() With {.Tag = PasteButton.Label}.Show()
        End If
    End Sub

    ''' <summary>公式助手: opens the formula helper, ExcelToolboxForm9 (its links write formulas into the
    ''' active cell), named DetailForm2 here. Moved from ExcelToolboxRibbon.MailAndGroupHiding.Out.vb, whose other
    ''' targets are declared nowhere; the dispatcher in ExcelToolboxRibbon.FeatureTableByName.vb sends this button's
    ''' clicks here.</summary>
    Private Sub OnShowPanelClick(sender As Object, e As RibbonControlEventArgs) Handles 公式助手.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim detail As New ExcelToolboxForm9 With {.Tag = sender.Tag}
            detail.Show()
        Else
            ' Here the Tag is read through CallByName using a property name from the string table.
            ' If sender has no member of that name, the call throws at run time.
            Dim bg1 As New MessageDialog With {.Tag = CallByName(sender, StringResources.StringLookup.T6heubNnbQ4(8434), CallType.Get)}
            bg1.Show()
        End If
    End Sub
End Class
