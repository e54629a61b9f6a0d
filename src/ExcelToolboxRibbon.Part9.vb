Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon

    ''' <summary>重组工作簿: opens the 工作表排序 window (ExcelToolboxForm15), named SortForm here. Moved from
    ''' ExcelToolboxRibbon.11.2.vb, whose other targets are declared nowhere; the dispatcher in
    ''' ExcelToolboxRibbon.4.2.vb sends this button's clicks here.</summary>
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
End Class
