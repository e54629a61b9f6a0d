' Ribbon event handlers that open the add-in's forms and hide ribbon groups according to a stored
' setting. Most click handlers follow one branch: they call
' WorkbookHelpers.AddInHelpers.GetKeyState(17), and when the result is zero or more they create
' and show a new feature form. When the result is negative they instead show a MessageDialog that
' carries the clicked control's Tag. ShowAboutClick is the only click handler without that check.
' Each visibility handler reads the setting named by StringLookup.GetString(17258) and hides one
' group field when the value equals "Excel4". The handlers share no state beyond those group
' fields.
Partial Public Class ExcelToolsRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    ''' <summary>
    ''' Show is modeless and a new MailSetup is built on every click, so repeated clicks open
    ''' separate windows rather than reusing one.
    ''' </summary>
    Private Sub OpenMailSetupClick(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim i As TagForm
        ' The test is on the sign only: any negative value selects the dialog, and zero or any
        ' positive value opens the form.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim newform As New MailSetup
            newform.Show()
        Else
            i = New MessageDialog
            ' sender is typed Object, so reading Tag here is late-bound and relies on sender being
            ' the ribbon control that raised the event. The dialog gets that control's Tag in
            ' place of the feature form.
            i.Tag = sender.Tag
            i.Show()
        End If
    End Sub

    Private Sub OpenReportSetupClick(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim f As ReportSetupForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            f = New ReportSetupForm
            f.Show()
        Else
            Dim i As New MessageDialog
            i.Tag = sender.Tag
            i.Show()
        End If
    End Sub

    ''' <summary>
    ''' SendMailClick and ComposeMailClick both create a PTMail, so the two handlers open the same
    ''' kind of window.
    ''' </summary>
    Private Sub SendMailClick(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim newform As New PTMail
            newform.Show()
        Else
            Dim i As New MessageDialog
            i.Tag = sender.Tag
            i.Show()
        End If
    End Sub

    Private Sub ComposeMailClick(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim newform As New PTMail
            newform.Show()
        Else
            Dim i As New MessageDialog
            i.Tag = sender.Tag
            i.Show()
        End If
    End Sub

    Private Sub ShowOptionsClick(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim newform As OptionsForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            newform = New OptionsForm
            newform.Show()
        Else
            Dim i As New MessageDialog
            i.Tag = sender.Tag
            i.Show()
        End If
    End Sub

    ''' <summary>
    ''' No key-state check here, so this click always opens About and never the MessageDialog.
    ''' </summary>
    Private Sub ShowAboutClick(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim newform As New About
        newform.Show()
    End Sub

    Private Sub ApplySheetGroupVisibility(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' Any value other than "Excel4" leaves CSgroup unchanged. Nothing in these handlers sets
        ' Visible back to True, so a hidden group stays hidden for as long as these handlers are
        ' the only ones touching it.
        If ExcelTools.ExcelHelper.ReadSetting(StringLookup.GetString(17258)) = "Excel4" Then
            CSgroup.Visible = False
        End If
    End Sub

    Private Sub ApplyDataGroupVisibility(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' Same setting and comparison as the other visibility handlers, applied to HZgroup.
        If ExcelTools.ExcelHelper.ReadSetting(StringLookup.GetString(17258)) = "Excel4" Then
            HZgroup.Visible = False
        End If
    End Sub

    Private Sub ApplyToolsGroupVisibility(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' ApplyOtherGroupVisibility also hides grpQT, so either handler running with the "Excel4"
        ' value hides this group.
        If ExcelTools.ExcelHelper.ReadSetting(StringLookup.GetString(17258)) = "Excel4" Then
            grpQT.Visible = False
        End If
    End Sub

    Private Sub ApplyPlotGroupVisibility(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' Applies the same "Excel4" test, here to GrpPL.
        If ExcelTools.ExcelHelper.ReadSetting(StringLookup.GetString(17258)) = "Excel4" Then
            GrpPL.Visible = False
        End If
    End Sub

    Private Sub ApplyColumnGroupVisibility(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' Applies the same "Excel4" test, here to grpCLGJ.
        If ExcelTools.ExcelHelper.ReadSetting(StringLookup.GetString(17258)) = "Excel4" Then
            grpCLGJ.Visible = False
        End If
    End Sub

    Private Sub ApplyOtherGroupVisibility(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If ExcelTools.ExcelHelper.ReadSetting(StringLookup.GetString(17258)) = "Excel4" Then
            grpQT.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Opens a new ScanForm on each click when the key check passes; otherwise it follows the
    ''' shared dialog path.
    ''' </summary>
    Private Sub ShowSjsClick(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim i As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim j As New ScanForm
            j.Show()
        Else
            i = New MessageDialog
            i.Tag = sender.Tag
            i.Show()
        End If
    End Sub

    Private Sub ShowScgztClick(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' j and i are declared up front, but only one of them is assigned, depending on which
        ' branch runs.
        Dim j As SummaryForm
        Dim i As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            j = New SummaryForm
            j.Show()
        Else
            i = New MessageDialog
            i.Tag = sender.Tag
            i.Show()
        End If
    End Sub

    Private Sub ShowQzfqzfClick(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' ResultForm follows the same per-click, modeless pattern as the other feature forms.
        Dim j As ResultForm
        Dim i As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            j = New ResultForm
            j.Show()
        Else
            i = New MessageDialog
            i.Tag = sender.Tag
            i.Show()
        End If
    End Sub

    Private Sub ShowQywbjmClick(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' ExportForm3 is created only in the passing branch, so no form object exists when the
        ' dialog is shown instead.
        Dim newform As ExportForm3
        Dim i As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            newform = New ExportForm3
            newform.Show()
        Else
            i = New MessageDialog
            i.Tag = sender.Tag
            i.Show()
        End If
    End Sub

    Private Sub ShowPldyClick(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim j As PLDY
        Dim I As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            j = New PLDY
            j.Show()
        Else
            I = New MessageDialog
            I.Tag = sender.Tag
            I.Show()
        End If
    End Sub

    Private Sub ShowZdcsClick(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim j As ColumnForm2
        Dim i As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' ColumnForm2 is shown modelessly, so control returns to the ribbon immediately.
            j = New ColumnForm2
            j.Show()
        Else
            i = New MessageDialog
            i.Tag = sender.Tag
            i.Show()
        End If
    End Sub

    Private Sub ShowZfszhClick(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim i As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' QuickForm is created inside the branch, so its variable exists only there.
            Dim h As New QuickForm
            h.Show()
        Else
            i = New MessageDialog
            i.Tag = sender.Tag
            i.Show()
        End If
    End Sub

    Private Sub ShowYjsdClick(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim i As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' HelpForm3 is still behind the same key check, unlike About, which opens
            ' unconditionally.
            Dim J As New HelpForm3
            J.Show()
        Else
            i = New MessageDialog
            i.Tag = sender.Tag
            i.Show()
        End If
    End Sub
End Class
