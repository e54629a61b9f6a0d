' Ribbon click handlers for ToolboxRibbon. Thirteen of them share one pattern: they call
' WorkbookHelpers.AddInHelpers.GetKeyState(17), carry out their own action when the result is zero
' or positive, and otherwise open a MessageDialog that carries the clicked control's Tag. Two of
' those thirteen also stop with a critical message box when Excel has no open workbook. Six
' handlers compare a stored setting with a resource string and hide one ribbon group when they
' match. Each form-opening path creates a new instance on every click and shows it modelessly, so
' no state carries over between clicks.
Partial Public Class ToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    ''' <summary>
    ''' Opens AboutForm, but only when the key-state result is non-negative and at least one
    ''' workbook is open.
    ''' </summary>
    Private Sub ProcessWorkbookCommand(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' Only the sign of the result picks the branch: zero or positive takes the normal action,
        ' and any negative value takes the MessageDialog path.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' Guards against running with no workbook open; the box text and caption both come
            ' from resource IDs.
            If AddInHost.ThisAddIn.Application.Workbooks.Count = 0 Then
                MsgBox(Resources.Strings2.GetString(18056), MsgBoxStyle.Critical, Resources.Strings2.GetString(18102))
            Else
                Dim Fx As New AboutForm
                Fx.Show()
            End If
        Else
            ' Alternate branch: the same MessageDialog-with-Tag step appears in every handler that
            ' checks the key state.
            Dim Wbi As New MessageDialog
            ' The parameter e is the sender, typed Object, so Tag is resolved by late binding at
            ' run time and the sender must expose a Tag member.
            Wbi.Tag = e.Tag
            Wbi.Show()
        End If
    End Sub

    ''' <summary>
    ''' Runs a resource-named command through RunCommand, after the same key-state and open-workbook
    ''' checks as ProcessWorkbookCommand.
    ''' </summary>
    Private Sub ShowWorkbookPanel(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            If AddInHost.ThisAddIn.Application.Workbooks.Count = 0 Then
                MsgBox(Resources.Strings2.GetString(18056), MsgBoxStyle.Critical, Resources.Strings2.GetString(18102))
            Else
                ' The second argument is passed as an empty string; the command name comes from
                ' resource ID 21826.
                RunCommand(Resources.Strings2.GetString(21826), "")
                ' Screen updating is set to True after the command returns and before the refresh,
                ' so Excel redraws whatever the command changed.
                AddInHost.ThisAddIn.Application.ScreenUpdating = True
                ' Refreshes the shared AppState only after the command has completed and screen
                ' updating is back on.
                AppState.Current.Refresh()
            End If
        Else
            Dim Wbi As New MessageDialog
            Wbi.Tag = e.Tag
            Wbi.Show()
        End If
    End Sub

    ''' <summary>
    ''' Shows ReportDialog modelessly; unlike the workbook handlers, it does not check for an open
    ''' workbook.
    ''' </summary>
    Private Sub ShowReportDialog(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim Sz As New ReportDialog
            Sz.Show()
        Else
            Dim Wbi As New MessageDialog
            Wbi.Tag = e.Tag
            Wbi.Show()
        End If
    End Sub

    ''' <summary>
    ''' Opens MailSetup after the same key-state check.
    ''' </summary>
    Private Sub OpenMailSetup(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim Sz As New MailSetup
            Sz.Show()
        Else
            Dim Wbi As New MessageDialog
            Wbi.Tag = e.Tag
            Wbi.Show()
        End If
    End Sub

    ''' <summary>
    ''' Opens SettingsDialog after the same key-state check.
    ''' </summary>
    Private Sub ShowSettingsDialog2(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim Sz As New SettingsDialog
            Sz.Show()
        Else
            Dim Wbi As New MessageDialog
            Wbi.Tag = e.Tag
            Wbi.Show()
        End If
    End Sub

    ''' <summary>
    ''' OpenPtMailForm and ShowPtMailPanel have identical bodies, so both ribbon controls open a new
    ''' PTMail.
    ''' </summary>
    Private Sub OpenPtMailForm(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim Sz As New PTMail
            Sz.Show()
        Else
            Dim Wbi As New MessageDialog
            Wbi.Tag = e.Tag
            Wbi.Show()
        End If
    End Sub

    Private Sub ShowPtMailPanel(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim Sz As New PTMail
            Sz.Show()
        Else
            Dim Wbi As New MessageDialog
            Wbi.Tag = e.Tag
            Wbi.Show()
        End If
    End Sub

    ''' <summary>
    ''' Opens ExportDialog after the same key-state check.
    ''' </summary>
    Private Sub OpenExportDialog(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim Sz As New ExportDialog
            Sz.Show()
        Else
            Dim Wbi As New MessageDialog
            Wbi.Tag = e.Tag
            Wbi.Show()
        End If
    End Sub

    ''' <summary>
    ''' The only form-opening handler with no key-state check: every click opens a new About window.
    ''' </summary>
    Private Sub ShowAboutBox(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim Sz As New About
        Sz.Show()
    End Sub

    ''' <summary>
    ''' Hides CSgroup only when setting 17258 equals resource string 17228; no path here sets
    ''' Visible back to True.
    ''' </summary>
    Private Sub ToggleCsGroupVisibility(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' Setting and expected value are compared as strings, so any other stored value leaves the
        ' group as it is.
        If ExcelTools.ExcelHelper.ReadSetting(Resources.Strings2.GetString(17258)) = Resources.Strings2.GetString(17228) Then
            CSgroup.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same setting test as ToggleCsGroupVisibility, applied to the 日期和时间组 group.
    ''' </summary>
    Private Sub ToggleThisGroupVisibility(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If ExcelTools.ExcelHelper.ReadSetting(Resources.Strings2.GetString(17258)) = Resources.Strings2.GetString(17228) Then
            日期和时间组.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same setting test, hiding grpBG on a match.
    ''' </summary>
    Private Sub HideBgGroup(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If ExcelTools.ExcelHelper.ReadSetting(Resources.Strings2.GetString(17258)) = Resources.Strings2.GetString(17228) Then
            grpBG.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same setting test, hiding 邮件发送ToolGB on a match.
    ''' </summary>
    Private Sub HideSenderGroup(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If ExcelTools.ExcelHelper.ReadSetting(Resources.Strings2.GetString(17258)) = Resources.Strings2.GetString(17228) Then
            邮件发送ToolGB.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same setting test, hiding 帮助ToolGB on a match.
    ''' </summary>
    Private Sub ToggleAanGroupVisibility(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If ExcelTools.ExcelHelper.ReadSetting(Resources.Strings2.GetString(17258)) = Resources.Strings2.GetString(17228) Then
            帮助ToolGB.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same setting test, hiding grpQT on a match.
    ''' </summary>
    Private Sub HideQtGroup(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If ExcelTools.ExcelHelper.ReadSetting(Resources.Strings2.GetString(17258)) = Resources.Strings2.GetString(17228) Then
            grpQT.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Opens SortDialog after the key-state check, with no workbook guard.
    ''' </summary>
    Private Sub OpenSortDialog(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim Sz As New SortDialog
            Sz.Show()
        Else
            Dim Wbi As New MessageDialog
            Wbi.Tag = e.Tag
            Wbi.Show()
        End If
    End Sub

    ''' <summary>
    ''' Opens ConfigDialog after the key-state check.
    ''' </summary>
    Private Sub OpenConfigDialog(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim Sz As New ConfigDialog
            Sz.Show()
        Else
            Dim Wbi As New MessageDialog
            Wbi.Tag = e.Tag
            Wbi.Show()
        End If
    End Sub

    ''' <summary>
    ''' Opens ImportDialog after the key-state check, with no workbook guard.
    ''' </summary>
    Private Sub OpenImportDialog(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim Sz As New ImportDialog
            Sz.Show()
        Else
            Dim Wbi As New MessageDialog
            Wbi.Tag = e.Tag
            Wbi.Show()
        End If
    End Sub

    ''' <summary>
    ''' Opens FilterDialog after the key-state check.
    ''' </summary>
    Private Sub OpenFilterDialog(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim Sz As New FilterDialog
            Sz.Show()
        Else
            Dim Wbi As New MessageDialog
            Wbi.Tag = e.Tag
            Wbi.Show()
        End If
    End Sub

    ''' <summary>
    ''' Opens a PLDY form after the key-state check, using the same MessageDialog fallback as the
    ''' other handlers.
    ''' </summary>
    Private Sub OpenPrintDialog(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim Sz As New PLDY
            Sz.Show()
        Else
            Dim Wbi As New MessageDialog
            Wbi.Tag = e.Tag
            Wbi.Show()
        End If
    End Sub
End Class
