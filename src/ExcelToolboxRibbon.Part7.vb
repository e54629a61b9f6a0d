''' <summary>超级合并单元格: opens the merge tool, ToolboxForm15, or with Ctrl held its help window. Moved
''' here from ExcelToolboxRibbon.9.vb, whose other handlers open forms declared in no file.</summary>
Partial Public Class ExcelToolboxRibbon

    Private Sub OnToolButtonClick(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles 超级合并单元格.Click

        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim fm22 As New MessageDialog
            fm22.Tag = sender.tag
            fm22.ShowDialog()
            Exit Sub
        End If
        Dim fm As New ToolboxForm15
        fm.Tag = sender.tag
        fm.Show()

    End Sub
End Class
