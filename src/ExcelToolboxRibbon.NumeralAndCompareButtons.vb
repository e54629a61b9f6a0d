Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon

    ' 中文大写转小写 (ThirdActionButton, control name csDX): the 功能对照表 dispatcher
    ' (ExcelToolboxRibbon.FeatureTableByName.vb) sends it to Csdx_Click, which stood in no file; it opens ToolboxForm29,
    ' the window that reads amounts written in Chinese numerals back into numbers.
    Private Sub Csdx_Click(sender As Object, e As RibbonControlEventArgs) Handles ThirdActionButton.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim frm As New ToolboxForm29()
            frm.Tag = sender.Tag
            frm.Show()
        Else
            Dim frm As New MessageDialog()
            frm.Tag = sender.Tag
            frm.Show()
        End If
    End Sub

    ' 表格比较: moved here from ExcelToolboxRibbon.TwoTableForms.Out.vb; it opened OptionsForm, declared nowhere,
    ' which is ToolboxForm34, the window that compares two tables and marks where they differ.
    Private Sub OpenDialogForm(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles 表格比较.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim dx As New ToolboxForm34
            dx.Tag = CallByName(sender, StringLookup.GetString(65958), CallType.Get)
            dx.Show()
        Else
            Dim dx As New MessageDialog With {.Tag = CallByName(sender, StringLookup.GetString(65958), CallType.Get)}
            dx.Show()
        End If
    End Sub
End Class
