Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon

    ''' <summary>综合设置: opens the settings window (ToolboxForm38), named ToolForm here, and hands it this
    ''' ribbon through its Instance (the OwnerRibbon it was given under another name). Moved from
    ''' ExcelToolboxRibbon.5.2.Out.vb, whose other targets are declared nowhere.</summary>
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
End Class
