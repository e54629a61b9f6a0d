' Click handlers for ribbon controls, all built on one two-way branch: when GetKeyState(17)
' returns zero or more the handler opens its own form, otherwise it opens a MessageDialog whose
' Tag carries the Id of the clicked control. Several handlers add gates first: an empty
' ExcelHelper.RegistrationCode shows a modal ZCTIP dialog instead, and some also require an open
' workbook. Each click builds a new form instance, so repeated clicks open further windows.
' Captions come from Strings2 by numeric key, and only InitMainFormOnClick stores its form in
' shared ExcelHelper state.
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ToolboxRibbon
    Private Sub ShowToolFormOnClick(sender As Object, e As RibbonControlEventArgs)
        Dim o As ToolForm, x As ProgressForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            o = New ToolForm
            ' ToolForm serves three handlers that differ only in caption key and one visible
            ' checkbox, so layout changes to it affect all three.
            o.Text = Global.Resources.Strings2.GetString(6154)
            o.Show()
        Else
            x = New MessageDialog
            ' sender is typed Object, so .Id is resolved late at run time from the RibbonControl
            ' raising the event, and the dialog receives that Id through Tag.
            x.Tag = sender.Id
            x.Show()
        End If
    End Sub

    Private Sub ShowItemDialogOnClick(sender As Object, e As RibbonControlEventArgs)
        Dim o As ToolForm, x As ProgressForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            o = New ToolForm
            o.Text = Global.Resources.Strings2.GetString(6192)
            o.Show()
        Else
            x = New MessageDialog
            x.Tag = sender.Id
            x.Show()
        End If
    End Sub

    Private Sub ApplyItemTagOnClick(sender As Object, e As RibbonControlEventArgs)
        Dim o As ToolForm, x As ProgressForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            o = New ToolForm
            o.Text = Global.Resources.Strings2.GetString(6256)
            ' Check1 is made visible before Show so the form opens with it already displayed.
            o.Check1.Visible = True
            o.Show()
        Else
            x = New MessageDialog
            x.Tag = sender.Id
            x.Show()
        End If
    End Sub

    Private Sub ShowSelectionOnClick(sender As Object, e As RibbonControlEventArgs)
        Dim o As GSTY, x As ProgressForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' Show is modeless, so the handler returns at once and GSTY gets no setup.
            o = New GSTY
            o.Show()
        Else
            x = New MessageDialog
            x.Tag = sender.Id
            x.Show()
        End If
    End Sub

    Private Sub ExportSelectionOnClick(sender As Object, e As RibbonControlEventArgs)
        Dim o As ExportForm, x As ProgressForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' VB string comparison treats Nothing as equal to "", so an unset registration code
            ' also takes the ZCTIP path.
            If ExcelTools.ExcelHelper.RegistrationCode = "" Then
                Dim y As New ZCTIP
                ' ShowDialog blocks until ZCTIP closes, and the ElseIf is then skipped, so
                ' ExportForm does not open on this click even if a code was entered meanwhile.
                y.ShowDialog()
            ElseIf ExcelTools.ExcelHelper.RegistrationCode <> "" Then
                o = New ExportForm
                o.Show()
            End If
        Else
            x = New MessageDialog
            x.Tag = sender.Id
            x.Show()
        End If
    End Sub

    Private Sub ReadTagAndShowOnClick(sender As Object, e As RibbonControlEventArgs)
        Dim o As FilterForm, x As ProgressForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            o = New FilterForm
            o.Show()
        Else
            x = New MessageDialog
            x.Tag = sender.Id
            x.Show()
        End If
    End Sub

    Private Sub ValidateWorkbookOnClick(sender As Object, e As RibbonControlEventArgs)
        Dim o As WorkbookForm, y As ZCTIP
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' The workbook test comes first, so with no workbook open the user gets the error box
            ' (text 18056, title 18102) even when unregistered.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox(Global.Resources.Strings2.GetString(18056), MsgBoxStyle.Critical, Global.Resources.Strings2.GetString(18102))
            ElseIf ExcelTools.ExcelHelper.RegistrationCode = "" Then
                y = New ZCTIP
                y.ShowDialog()
            ElseIf ExcelTools.ExcelHelper.RegistrationCode <> "" Then
                o = New WorkbookForm
                o.Show()
            End If
        Else
            Dim x As New MessageDialog
            x.Tag = sender.Id
            x.Show()
        End If
    End Sub

    Private Sub ShowSettingsOnClick(sender As Object, e As RibbonControlEventArgs)
        Dim o As ToolboxForm24, x As ProgressForm, y As ZCTIP
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox(Global.Resources.Strings2.GetString(18056), MsgBoxStyle.Critical, Global.Resources.Strings2.GetString(18102))
            ElseIf ExcelTools.ExcelHelper.RegistrationCode = "" Then
                y = New ZCTIP
                y.ShowDialog()
            ElseIf ExcelTools.ExcelHelper.RegistrationCode <> "" Then
                ' ToolboxForm24 passes the same two gates in the same order as WorkbookForm: an
                ' open workbook, then a registration code.
                o = New ToolboxForm24
                o.Show()
            End If
        Else
            x = New MessageDialog
            x.Tag = sender.Id
            x.Show()
        End If
    End Sub

    Private Sub ShowReportOnClick(sender As Object, e As RibbonControlEventArgs)
        Dim x As ProgressForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' Unlike the workbook handlers, this one opens ReportForm3 without checking for an
            ' open workbook.
            If ExcelTools.ExcelHelper.RegistrationCode = "" Then
                Dim y As New ZCTIP
                y.ShowDialog()
            ElseIf ExcelTools.ExcelHelper.RegistrationCode <> "" Then
                Dim o As New ReportForm3
                o.Show()
            End If
        Else
            x = New MessageDialog
            x.Tag = sender.Id
            x.Show()
        End If
    End Sub

    Private Sub InitMainFormOnClick(sender As Object, e As RibbonControlEventArgs)
        Dim o As ProgressForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' The Try covers workbook access and all form setup, so any exception there becomes an
            ' Information message box instead of leaving the ribbon event.
            Try
                If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                    MsgBox(Global.Resources.Strings2.GetString(18056), MsgBoxStyle.Critical, Global.Resources.Strings2.GetString(18102))
                    ' Leaving here happens before a MainForm is built, so MainFormInstance keeps
                    ' whatever it held before.
                    Exit Sub
                End If
                ' The new form replaces any earlier reference in the shared MainFormInstance
                ' field; an older window, if still open, is not closed here.
                ExcelTools.ExcelHelper.MainFormInstance = New MainForm
                ExcelTools.ExcelHelper.MainFormInstance.Text = Global.Resources.Strings2.GetString(4536)
                ExcelTools.ExcelHelper.MainFormInstance.Label1.Text = Global.Resources.Strings2.GetString(18736)
                ExcelTools.ExcelHelper.MainFormInstance.Text1.Visible = False
                ExcelTools.ExcelHelper.MainFormInstance.Frame3.Visible = True
                ExcelTools.ExcelHelper.MainFormInstance.Frame4.Visible = True
                ExcelTools.ExcelHelper.MainFormInstance.Check1.Visible = True
                ExcelTools.ExcelHelper.MainFormInstance.Combo1.Visible = True
                ' SelectedIndex = 0 needs Combo1 to hold at least one item; with an empty list it
                ' throws, the Catch reports it, and the form is never shown.
                ExcelTools.ExcelHelper.MainFormInstance.Combo1.SelectedIndex = 0
                ExcelTools.ExcelHelper.MainFormInstance.Show()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, Global.Resources.Strings2.GetString(18102))
            End Try
        Else
            o = New MessageDialog
            o.Tag = sender.Id
            o.Show()
        End If
    End Sub

    Private Sub LaunchStartupOnClick(sender As Object, e As RibbonControlEventArgs)
        Dim o As StartupHelper, x As ProgressForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            o = New StartupHelper
            ' Instance(Me) is called before Show, so the ribbon is handed to the helper before the
            ' helper appears.
            o.Instance(Me)
            o.Show()
        Else
            x = New MessageDialog
            x.Tag = sender.Id
            x.Show()
        End If
    End Sub

    Private Sub ShowProgressOnClick(sender As Object, e As RibbonControlEventArgs)
        Dim o As Global.ProgressForm, x As ProgressForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' Global. resolves ProgressForm from the root namespace; this branch opens that form
            ' itself, while the Else branch opens a MessageDialog through a ProgressForm-typed
            ' variable.
            o = New Global.ProgressForm
            o.Show()
        Else
            x = New MessageDialog
            x.Tag = sender.Id
            x.Show()
        End If
    End Sub
End Class
