' Ribbon click handlers that each open one of the add-in's forms or rewrite stored settings. Every
' handler except OpenInfoButton first calls GetKeyState(17). A negative result shows a modeless
' MessageDialog carrying the sender's Tag and ends the handler, so the normal action runs only
' otherwise. Some handlers then require at least one open workbook, and some open their form only
' when the registration code is non-empty, showing ZCTIP modally when it is empty.
' SaveSettingButton and ResetScreenButton both write the setting named by lookup string 21716 and
' then call RefreshState.
Partial Public Class ExcelToolsRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Private Sub OpenConfigButton(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' The sender arrives as Object, so reading its Tag is late-bound; whatever the clicked
        ' control carries is handed to MessageDialog unchanged.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim w As New MessageDialog
            w.Tag = e.Tag
            w.Show()
            Exit Sub
        End If
        ' Each click creates a new modeless form, so repeated clicks open several ConfigForm
        ' windows at once.
        Dim Z As New ConfigForm
        Z.Show()
    End Sub

    Private Sub ShowDialogButton(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim w As New MessageDialog
            w.Tag = e.Tag
            w.Show()
            Exit Sub
        End If
        ' An empty registration code ends the click once the modal ZCTIP dialog closes; ShowDialog
        ' blocks until then, and ToolForm is not opened in the same click whatever happened in the
        ' dialog.
        If ExcelTools.ExcelHelper.RegistrationCode = "" Then
            Dim ZCTIPa As New ZCTIP
            ZCTIPa.ShowDialog()
            Exit Sub
        End If
        If ExcelTools.ExcelHelper.RegistrationCode = "" Then
            Exit Sub
        End If
        Dim vBACaozuo4 As New ToolForm
        vBACaozuo4.Show()
    End Sub

    Private Sub RunPanelButton(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim w As New MessageDialog
            w.Tag = e.Tag
            w.Show()
            Exit Sub
        End If
        If ExcelTools.ExcelHelper.RegistrationCode = "" Then
            Dim ZCTIPa As New ZCTIP
            ZCTIPa.ShowDialog()
            Exit Sub
        End If
        If ExcelTools.ExcelHelper.RegistrationCode = "" Then
            Exit Sub
        End If

        Dim vBACaozuo4 As New ToolPanelForm
        vBACaozuo4.Show()
    End Sub

    Private Sub ReportButton(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim w As New MessageDialog
            w.Tag = e.Tag
            w.Show()
            Exit Sub
        End If
        ' With no workbook open, a critical message box built from lookup strings 18056 and 18102
        ' is shown and nothing else runs, so ReportForm never opens without a workbook.
        If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
            MsgBox(StringLookup.GetString(18056), vbCritical, StringLookup.GetString(18102))
            Exit Sub
        End If
        ' This handler branches with If/Else instead of Exit Sub, but the outcome matches the
        ' other gated handlers: ZCTIP only when the code is empty, ReportForm only otherwise.
        If ExcelTools.ExcelHelper.RegistrationCode = "" Then
            Dim ZCTIPa As New ZCTIP
            ZCTIPa.ShowDialog()
        Else
            If ExcelTools.ExcelHelper.RegistrationCode = "" Then
                Exit Sub
            End If
            Dim vBACaozuo As New ReportForm
            vBACaozuo.Show()
            vBACaozuo.Show()
        End If
    End Sub

    Private Sub FocusPanelButton(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim w As New MessageDialog
            w.Tag = e.Tag
            w.Show()
            Exit Sub
        End If
        Dim Z As New FocusForm
        Z.Show()
        ' Focus is set after Show because a control on a form that is not yet visible cannot take
        ' focus.
        Z.BtnSearch.Focus()
    End Sub

    Private Sub ListButton(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim w As New MessageDialog
            w.Tag = e.Tag
            w.Show()
            Exit Sub
        End If
        Dim ZCTIPa As New ListForm
        ZCTIPa.Show()
    End Sub

    Private Sub MessageButton(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim w As New MessageDialog
            w.Tag = e.Tag
            w.Show()
            Exit Sub
        End If
        Dim Z As New MessageForm
        Z.Show()
    End Sub

    ''' <summary>
    ''' This is the only handler without the GetKeyState check, so every click opens a new InfoForm.
    ''' </summary>
    Private Sub OpenInfoButton(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim vBACaozuo As New InfoForm
        vBACaozuo.Show()
    End Sub

    Private Sub OpenHelpButton(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim w As New MessageDialog
            w.Tag = e.Tag
            w.Show()
            Exit Sub
        End If
        Dim vBACaozuo As New HelpForm
        vBACaozuo.Show()
    End Sub

    Private Sub InfoButton(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim w As New MessageDialog
            w.Tag = e.Tag
            w.Show()
            Exit Sub
        End If
        Dim Z As New InfoForm
        Z.Show()
    End Sub

    Private Sub SaveSettingButton(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim o As String
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim w As New MessageDialog
            w.Tag = e.Tag
            w.Show()
            Exit Sub
        End If
        If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
            MsgBox(StringLookup.GetString(18056), vbCritical, StringLookup.GetString(18102))
            Exit Sub
        End If
        ' Ensures setting 21716 is non-empty: an empty read, for example after ResetScreenButton
        ' cleared it, is replaced by lookup string 22712 and written back, while an existing value
        ' is rewritten unchanged.
        o = ExcelTools.ExcelHelper.ReadSetting(StringLookup.GetString(21716))
        If o = "" Then
            o = StringLookup.GetString(22712)
        End If
        ExcelTools.ExcelHelper.WriteSetting(StringLookup.GetString(21716), o)
        o = ""
        ' The second value is read through ReadStoredValue rather than ReadSetting and converted
        ' with CStr, yet it is written back with WriteSetting under the same key 22726, defaulting
        ' to lookup string 22748 when empty.
        o = CStr(ReadStoredValue(StringLookup.GetString(22726)))
        If o = "" Then
            o = StringLookup.GetString(22748)
        End If
        ExcelTools.ExcelHelper.WriteSetting(StringLookup.GetString(22726), o)
        RefreshState()
    End Sub

    Private Sub ShowTaggedButton(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim w As New MessageDialog
            w.Tag = e.Tag
            w.Show()
            Exit Sub
        End If

        ' Same open-workbook guard as ReportButton; without a workbook the InfoForm is not shown.
        If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
            MsgBox(StringLookup.GetString(18056), vbCritical, StringLookup.GetString(18102))
            Exit Sub
        End If

        Dim ZCTIPa As New InfoForm
        ZCTIPa.Show()
    End Sub

    Private Sub ResetScreenButton(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim w As New MessageDialog
            w.Tag = e.Tag
            w.Show()
            Exit Sub
        End If

        If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
            MsgBox(StringLookup.GetString(18056), vbCritical, StringLookup.GetString(18102))
            Exit Sub
        End If

        ' Clears setting 21716 to an empty string, which the next SaveSettingButton click replaces
        ' with its default, and turns Excel screen updating back on before RefreshState runs.
        ExcelTools.ExcelHelper.WriteSetting(StringLookup.GetString(21716), "")
        ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
        RefreshState()
    End Sub

    Private Sub ExportButton(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim w As New MessageDialog
            w.Tag = e.Tag
            w.Show()
            Exit Sub
        End If
        ' Opens a new modeless ExportForm on each click; no workbook or registration check applies
        ' here.
        Dim ZCTIPa As New ExportForm
        ZCTIPa.Show()
    End Sub

End Class
