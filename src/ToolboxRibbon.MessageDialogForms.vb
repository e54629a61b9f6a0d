' Ribbon click handlers that each open one form or dialog from the add-in. Every handler first
' runs the same key-state check and, when it fires, shows a MessageDialog tagged with a property
' read from the clicked control, then returns without opening the handler's own form. Several
' handlers also need an open workbook, a non-empty registration code, or both, before they show
' their form. One handler builds a PanelForm and keeps it in the shared
' ExcelHelper.MainFormInstance field, so any other code that reads that field sees the newest
' panel.
Imports Microsoft.Office.Tools.Ribbon
Partial Public Class ToolboxRibbon
    Inherits RibbonBase

    Private Sub ShowMainForm(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        ' A negative result for key code 17 switches the click into the MessageDialog branch;
        ' every handler below repeats this block unchanged, so a change here must be copied to all
        ' of them.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim x As MessageDialog = New MessageDialog
            ' CallByName reads, by late binding, the property whose name comes from the string
            ' table, so the sender must expose that property or the call throws at run time.
            x.Tag = CallByName(e, StringTable.StringTable.GetString(16480), CallType.Get)
            x.Show()
            Return
        End If
        ' The title is set before Show, so the form is already named when it first appears.
        Dim o As New HelpForm2
        o.Text = StringTable.StringTable.GetString(6192)
        o.Show()
    End Sub

    Private Sub ShowFrameForm(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim x As MessageDialog = New MessageDialog
            x.Tag = CallByName(e, StringTable.StringTable.GetString(16480), CallType.Get)
            x.Show()
            Return
        End If
        Dim o As New HelpForm2
        o.Text = StringTable.StringTable.GetString(6256)
        ' Same form as ShowMainForm, but Frame2 is made visible before Show, so the frame is part
        ' of the form's first layout.
        o.Frame2.Visible = True
        o.Show()
    End Sub

    Private Sub ShowGstyForm(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim x As MessageDialog = New MessageDialog
            x.Tag = CallByName(e, StringTable.StringTable.GetString(16480), CallType.Get)
            x.Show()
            Return
        End If
        Dim o As New GSTY
        o.Show()
    End Sub

    Private Sub RunWorkbookAction(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim x As MessageDialog = New MessageDialog
            x.Tag = CallByName(e, StringTable.StringTable.GetString(16480), CallType.Get)
            x.Show()
            Return
        End If
        ' Under VB's string "=", a Nothing code also equals "", so an unset code and an empty one
        ' both take the ZCTIP branch.
        If ExcelTools.ExcelHelper.RegistrationCode = "" Then
            Dim y As New ZCTIP
            ' ShowDialog blocks until ZCTIP closes, and the ProgressForm is not opened afterward
            ' within this click.
            y.ShowDialog()
        ElseIf ExcelTools.ExcelHelper.RegistrationCode <> "" Then
            Dim o As New ProgressForm
            o.Show()
        End If
    End Sub

    Private Sub OpenGhqhForm(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim x As MessageDialog = New MessageDialog
            x.Tag = CallByName(e, StringTable.StringTable.GetString(16480), CallType.Get)
            x.Show()
            Return
        End If
        Dim o As New OptionsForm
        o.Show()
    End Sub

    Private Sub ShowZctipDialog(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim x As MessageDialog = New MessageDialog
            x.Tag = CallByName(e, StringTable.StringTable.GetString(16480), CallType.Get)
            x.Show()
            Return
        End If
        ' With no workbook open, a critical message box is shown and the handler returns before
        ' the registration check, so neither ZCTIP nor ReportForm6 opens.
        If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
            MsgBox(StringTable.StringTable.GetString(16628), MsgBoxStyle.Critical, StringTable.StringTable.GetString(16674))
            Return
        End If
        If ExcelTools.ExcelHelper.RegistrationCode = "" Then
            Dim y As New ZCTIP
            y.ShowDialog()
        ElseIf ExcelTools.ExcelHelper.RegistrationCode <> "" Then
            Dim o As New ReportForm6
            o.Show()
        End If
    End Sub

    Private Sub ShowWjhbForm(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim x As MessageDialog = New MessageDialog
            x.Tag = CallByName(e, StringTable.StringTable.GetString(16480), CallType.Get)
            x.Show()
            Return
        End If
        If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
            MsgBox(StringTable.StringTable.GetString(16628), MsgBoxStyle.Critical, StringTable.StringTable.GetString(16674))
            Return
        End If
        If ExcelTools.ExcelHelper.RegistrationCode = "" Then
            Dim y As New ZCTIP
            y.ShowDialog()
        ElseIf ExcelTools.ExcelHelper.RegistrationCode <> "" Then
            ' Shown modelessly, so the ribbon stays usable and repeated clicks open additional
            ' instances.
            Dim o As New FilterForm2
            o.Show()
        End If
    End Sub

    Private Sub ShowXtxForm(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim x As MessageDialog = New MessageDialog
            x.Tag = CallByName(e, StringTable.StringTable.GetString(16480), CallType.Get)
            x.Show()
            Return
        End If
        If ExcelTools.ExcelHelper.RegistrationCode = "" Then
            Dim y As New ZCTIP
            y.ShowDialog()
        ElseIf ExcelTools.ExcelHelper.RegistrationCode <> "" Then
            Dim o As New SummaryForm
            o.Show()
        End If
    End Sub

    Private Sub InitializeFlhzPanel(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim o As MessageDialog = New MessageDialog
            o.Tag = CallByName(e, StringTable.StringTable.GetString(16480), CallType.Get)
            o.Show()
            Return
        End If
        ' Unlike the other handlers, errors from the workbook check onward are caught here and
        ' shown as a message box instead of escaping the ribbon event.
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox(StringTable.StringTable.GetString(16628), MsgBoxStyle.Critical, StringTable.StringTable.GetString(16674))
                Return
            End If
            ' Each click assigns a new PanelForm to the shared field, replacing any reference held
            ' from an earlier click.
            ExcelTools.ExcelHelper.MainFormInstance = New PanelForm
            ExcelTools.ExcelHelper.MainFormInstance.Text = StringTable.StringTable.GetString(4536)
            ExcelTools.ExcelHelper.MainFormInstance.Label1.Text = StringTable.StringTable.GetString(17308)
            ' The helper-returned panels are switched before Show: the third gets the flag False,
            ' the first gets True, and the second is made visible, alongside Frame3 and Frame4.
            SetControlFlag(GetThirdPanelControl(ExcelTools.ExcelHelper.MainFormInstance), False)
            ExcelTools.ExcelHelper.MainFormInstance.Frame3.Visible = True
            ExcelTools.ExcelHelper.MainFormInstance.Frame4.Visible = True
            SetControlFlag(GetFirstPanelControl(ExcelTools.ExcelHelper.MainFormInstance), True)
            GetSecondPanelControl(ExcelTools.ExcelHelper.MainFormInstance).Visible = True
            ' Combo1 is set to index 0, so the combo box starts on its first entry.
            SetComboValue(ExcelTools.ExcelHelper.MainFormInstance.Combo1, 0)
            ExcelTools.ExcelHelper.MainFormInstance.Show()
        Catch ex As Exception
            ' Only the exception message is shown, under the same caption used for the no-workbook
            ' message.
            MsgBox(ex.Message, MsgBoxStyle.Information, StringTable.StringTable.GetString(16674))
        End Try
    End Sub

    Private Sub ShowCtcxForm(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim x As MessageDialog = New MessageDialog
            x.Tag = CallByName(e, StringTable.StringTable.GetString(16480), CallType.Get)
            x.Show()
            Return
        End If
        Dim o As New ConfigForm
        ' The ribbon instance is passed to the form before Show, so the form has it by the time it
        ' opens.
        o.Instance(Me)
        o.Show()
    End Sub

    Private Sub ShowCcbzForm(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim x As MessageDialog = New MessageDialog
            x.Tag = CallByName(e, StringTable.StringTable.GetString(16480), CallType.Get)
            x.Show()
            Return
        End If
        Dim o As New ExportForm
        o.Show()
    End Sub

    Private Sub ShowFlxsForm(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim x As MessageDialog = New MessageDialog
            x.Tag = CallByName(e, StringTable.StringTable.GetString(16480), CallType.Get)
            x.Show()
            Return
        End If
        ' No workbook or registration check is done here; the form opens whenever the key-state
        ' check does not fire.
        Dim o As New ImportForm
        o.Show()
    End Sub

End Class
