Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon

    ' The message boxes' caption that ExcelToolboxRibbon.UnmergeAndFill.vb's handlers name (declared in no file).
    Friend Const Msgex As String = "提示"

    ' 邮件设置 (YJSZ): moved here from ExcelToolboxRibbon.TextSettingForms.vb, whose other handlers open forms no file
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

    ' 导入并分编号生成文件夹 (FormatButton2): moved here from ExcelToolboxRibbon.HelpAndAbout.vb; it opened ReportForm3,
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

    ' 文件合并 (SplitButton): moved here from ExcelToolboxRibbon.UnmergeAndFill.vb; it opened AboutForm, declared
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
    ' bPLDY (批量打印): moved here from ExcelToolboxRibbon.ToolWindows.vb, whose other handlers open forms no file
    ' declares; the 功能对照表 dispatcher (FeatureTableByMessages) sends bPLDY's clicks here. It opens PLDY.
    Private Sub ShowInfoOrReport(sender As Object, e As RibbonControlEventArgs) Handles bPLDY.Click
        ' A level of zero or above counts as enabled, and any negative value routes to
        ' ItemForm. Every handler uses level 17 with the same threshold, so changing one alone
        ' would make buttons disagree about the same feature.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' CallByName reads the member named by message 63412 late-bound, so the sender's
            ' type is never checked at compile time. If the sender lacks that member, a
            ' MissingMemberException is raised on the click before any window opens. Every
            ' handler repeats this same lookup, so a change to that resource entry affects all
            ' buttons at once.
            Dim reportForm As New PLDY With {.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)}
            ' Show is modeless, so the handler returns at once and no reference to the form is
            ' kept here. Each click opens a further instance rather than reusing an open one.
            reportForm.Show()
        Else
            ' The fallback window receives the same Tag value the tool window would have
            ' received, so both branches hand over identical data.
            Dim infoForm As New MessageDialog With {.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)}
            infoForm.Show()
        End If
    End Sub

    ' bPLDYword: moved here from ExcelToolboxRibbon.ToolWindows.vb; the FeatureTableByMessages dispatcher sends GetListItemButton(Me)
    ' here, the entry that the FeatureTableByName and FeatureTableByLookup dispatchers give to bPLDYword. It opens PLDYword.
    Private Sub ShowListItem(sender As Object, e As RibbonControlEventArgs) Handles bPLDYword.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim wordForm As New PLDYword()
            wordForm.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)
            wordForm.Show()
        Else
            Dim infoForm As New MessageDialog With {.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)}
            infoForm.Show()
        End If
    End Sub

End Class
