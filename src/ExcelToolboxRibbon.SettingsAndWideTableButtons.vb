Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon

    ''' <summary>综合设置: opens the settings window (ToolboxForm38), named ToolForm here, and hands it this
    ''' ribbon through its Instance (the OwnerRibbon it was given under another name). Moved from
    ''' ExcelToolboxRibbon.DataPathAndHelp.Out.vb, whose other targets are declared nowhere.</summary>
    Private Sub OnOpenToolClick(sender As Object, e As RibbonControlEventArgs) Handles RunButton.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim toolFrm As New ToolboxForm38 With {.Tag = sender.Tag}
            toolFrm.Instance(Me)
            toolFrm.Show()
        Else
            Dim itemFrm As New MessageDialog
            itemFrm.Tag = sender.Tag
            itemFrm.Show()
        End If
    End Sub

    ''' <summary>二维表转一维表: the click that the ribbon's dispatchers (FeatureTableByMessages, FeatureTableByName, FeatureTableByLookup) send to 二维表转一维表_Click,
    ''' which no file wrote: it opens the wide-table-to-rows window (ExcelToolboxForm5) as the other
    ''' launchers open theirs, and its help window on a Ctrl-click.</summary>
    Private Sub 二维表转一维表_Click(sender As Object, e As RibbonControlEventArgs) Handles 二维表转一维表.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim toolFrm As New ExcelToolboxForm5 With {.Tag = sender.Tag}
            toolFrm.Show()
        Else
            Dim itemFrm As New MessageDialog With {.Tag = sender.Tag}
            itemFrm.Show()
        End If
    End Sub
End Class
