Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon

    ''' <summary>表格套打 (an item of 统一录入): the 功能对照表 dispatcher (ExcelToolboxRibbon.FeatureTableByLookup.vb) sends it to
    ''' 表格套打_Click, which no file wrote; it opens the template-print window, ToolboxForm18 (fills a
    ''' template page by page from a name range, then prints it or saves it as PDF), as the other
    ''' launchers open theirs, and its help window on a Ctrl-click.</summary>
    Private Sub 表格套打_Click(sender As Object, e As RibbonControlEventArgs) Handles 表格套打.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim toolFrm As New ToolboxForm18 With {.Tag = sender.Tag}
            toolFrm.Show()
        Else
            Dim itemFrm As New MessageDialog With {.Tag = sender.Tag}
            itemFrm.Show()
        End If
    End Sub

    ''' <summary>跨表提取行 (extract rows across sheets): the FeatureTableByName dispatcher sends it, through GetExtractRowsAcrossTables,
    ''' to ExtractRowsAcrossTables_Click, which no file wrote; it opens ExcelToolboxForm10 (rows holding a
    ''' keyword, or the same rows, gathered from listed sheets), and its help window on a Ctrl-click.</summary>
    Private Sub ExtractRowsAcrossTables_Click(sender As Object, e As RibbonControlEventArgs) Handles 跨表提取行.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim toolFrm As New ExcelToolboxForm10 With {.Tag = sender.Tag}
            toolFrm.Show()
        Else
            Dim itemFrm As New MessageDialog With {.Tag = sender.Tag}
            itemFrm.Show()
        End If
    End Sub
End Class
