Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon

    ' The message boxes' caption that ExcelToolboxRibbon.6.2.vb's handlers name (declared in no file).
    Friend Const Msgex As String = "提示"

    ' 邮件设置 (YJSZ): moved here from ExcelToolboxRibbon.13.vb, whose other handlers open forms no file
    ' declares yet, so that the button reaches MailSetup.
    Private Sub ShowMailSetup(sender As Object, e As RibbonControlEventArgs) Handles YJSZ.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim tipForm As New MessageDialog
            tipForm.Tag = sender.Tag
            tipForm.Show()
            Exit Sub
        End If
        Dim GNQ As New MailSetup
        GNQ.Tag = sender.Tag
        GNQ.Show()
    End Sub

    ' 导入并分编号生成文件夹 (FormatButton2): moved here from ExcelToolboxRibbon.5.2.vb; it opened ReportForm3,
    ' declared nowhere, which is MainForm4 (folders made from the selected cells' names).
    Private Sub OnShowSecondaryFormClick(sender As Object, e As RibbonControlEventArgs) Handles FormatButton2.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim reportFrm As New MainForm4 With {.Tag = sender.Tag}
            reportFrm.Show()
        Else
            Dim itemFrm As New MessageDialog
            itemFrm.Tag = sender.Tag
            itemFrm.Show()
        End If
    End Sub

    ' 文件合并 (SplitButton): moved here from ExcelToolboxRibbon.6.2.vb; it opened AboutForm, declared
    ' nowhere, which is MergeToolForm (the chosen workbooks' sheets gathered into the active one).
    Private Sub OpenAboutOrHelp(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles SplitButton.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim xx As MergeToolForm
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count <> 0 Then
                xx = New MergeToolForm()
                xx.Tag = sender.Tag
                xx.Show()
            Else
                MsgBox("未打开任何工作表!", MsgBoxStyle.Critical, Msgex)
            End If
        Else
            Dim aa As New MessageDialog()
            aa.Tag = sender.Tag
            aa.Show()
        End If
    End Sub
End Class
