' Ribbon button handlers that each open a tool window or change add-in settings. All of them
' except OpenSheetForm branch on WorkbookHelpers.AddInHelpers.GetKeyState(17). A non-negative
' result runs the action, and a negative one shows a MessageDialog carrying the clicked control's
' Tag instead. Several actions refuse to run when Excel has no open workbook. The file, merge and
' report actions also require a non-empty registration code and show the modal ZCTIP dialog
' otherwise. The settings and screen actions share the setting keyed by string 20262, and both
' finish by refreshing AddInState.RibbonState.
Imports Microsoft.Office.Tools.Ribbon
Imports AddInHost

Partial Public Class ToolboxRibbon
    Inherits RibbonBase

    Private Sub RunFileAction(e As Object, m As RibbonControlEventArgs)
        ' A non-negative key state runs the action; any negative value falls through to the Else
        ' branch.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            If ExcelTools.ExcelHelper.RegistrationCode = "" Then
                ' ShowDialog blocks until ZCTIP closes, and the handler then exits without opening
                ' ReportForm, even if a code was entered in the meantime.
                Dim y As New ZCTIP
                y.ShowDialog()
                Exit Sub
            End If
            If ExcelTools.ExcelHelper.RegistrationCode = "" Then Exit Sub
            Dim o As New ReportForm
            o.Show()
        Else
            Dim x As New MessageDialog
            ' The sender e is typed Object, so its Tag is read late-bound and handed unchanged to
            ' the dialog.
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same key and registration gating as RunFileAction, but opens ExportForm.
    ''' </summary>
    Private Sub RunMergeAction(e As Object, m As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            If ExcelTools.ExcelHelper.RegistrationCode = "" Then
                Dim y As New ZCTIP
                y.ShowDialog()
                Exit Sub
            End If
            If ExcelTools.ExcelHelper.RegistrationCode = "" Then Exit Sub
            Dim o As New ExportForm
            o.Show()
        Else
            Dim x As New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    ''' <summary>
    ''' The workbook check runs before the registration check, so with no workbook open the user
    ''' sees the warning rather than ZCTIP. On success this handler opens MergeForm.
    ''' </summary>
    Private Sub RunReportAction(e As Object, m As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' A Workbooks.Count of 0 means there is nothing to act on, so a critical-styled
            ' message box is shown and nothing is opened.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox("无数据可操作", MsgBoxStyle.Critical, "警告")
                Exit Sub
            End If
            If ExcelTools.ExcelHelper.RegistrationCode = "" Then
                Dim y As New ZCTIP
                y.ShowDialog()
                Exit Sub
            End If
            If ExcelTools.ExcelHelper.RegistrationCode = "" Then Exit Sub
            Dim o As New MergeForm
            o.Show()
            o.Show()
        Else
            Dim x As New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    ''' <summary>
    ''' This handler has no registration or workbook check. Focus is called after Show to bring the
    ''' new FilterForm forward.
    ''' </summary>
    Private Sub RunFilterAction(e As Object, m As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim o As New FilterForm
            o.Show()
            o.Focus()
        Else
            Dim x As New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    Private Sub RunPrintAction(e As Object, m As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim o As New PrintForm
            o.Show()
        Else
            Dim x As New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    ''' <summary>
    ''' Opens ChartForm when the key state is non-negative.
    ''' </summary>
    Private Sub RunExportAction(e As Object, m As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim o As New ChartForm
            o.Show()
        Else
            Dim x As New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    ''' <summary>
    ''' This is the only handler without a GetKeyState branch, so it opens SheetForm whatever the
    ''' key state.
    ''' </summary>
    Private Sub OpenSheetForm(e As Object, m As RibbonControlEventArgs)
        Dim o As New SheetForm
        o.Show()
    End Sub

    Private Sub RunColumnAction(e As Object, m As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim o As New ColumnForm
            o.Show()
        Else
            Dim x As New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    ''' <summary>
    ''' Opens the same SheetForm as OpenSheetForm, but only on the non-negative key branch.
    ''' </summary>
    Private Sub RunChartAction(e As Object, m As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim o As New SheetForm
            o.Show()
        Else
            Dim x As New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    Private Sub RunSettingsAction(e As Object, m As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox("无数据可操作", MsgBoxStyle.Critical, "警告")
                Exit Sub
            End If
            ' Each of the two settings is read, replaced by its string-table default when empty,
            ' and written back. For example, an empty 20262 setting is stored as string 21590,
            ' while a non-empty value is rewritten unchanged.
            Dim o As String = ExcelTools.ExcelHelper.ReadSetting(StringTable.StringTable.GetString(20262))
            If o = "" Then
                o = StringTable.StringTable.GetString(21590)
            End If
            ExcelTools.ExcelHelper.WriteSetting(StringTable.StringTable.GetString(20262), o)
            o = ""
            o = ExcelTools.ExcelHelper.ReadSetting(StringTable.StringTable.GetString(21604))
            If o = "" Then
                o = StringTable.StringTable.GetString(21626)
            End If
            ExcelTools.ExcelHelper.WriteSetting(StringTable.StringTable.GetString(21604), o)
            ' The refresh runs only after both writes, so it sees the final values.
            AddInState.RibbonState.Refresh()
        Else
            Dim x As New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    Private Sub RunSheetAction(e As Object, m As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' Unlike RunChartAction, this path to SheetForm first requires an open workbook.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox("无数据可操作", MsgBoxStyle.Critical, "警告")
                Exit Sub
            End If
            Dim x As New SheetForm
            x.Show()
        Else
            Dim o As New MessageDialog
            o.Tag = e.Tag
            o.Show()
        End If
    End Sub

    Private Sub RunScreenAction(e As Object, m As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox("无数据可操作", MsgBoxStyle.Critical, "警告")
                Exit Sub
            End If
            ' Clears the 20262 setting to empty; a later RunSettingsAction would refill it with
            ' string 21590.
            ExcelTools.ExcelHelper.WriteSetting(StringTable.StringTable.GetString(20262), "")
            ' Screen updating is switched back on whatever its current state.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            AddInState.RibbonState.Refresh()
        Else
            Dim o As New MessageDialog
            o.Tag = e.Tag
            o.Show()
        End If
    End Sub

    ''' <summary>
    ''' Opens ImportForm with no workbook or registration check.
    ''' </summary>
    Private Sub OpenImportForm(e As Object, m As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim o As New ImportForm
            o.Show()
        Else
            Dim x As New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    ''' <summary>
    ''' Opens MailSetup with no workbook or registration check.
    ''' </summary>
    Private Sub OpenMailSetup(e As Object, m As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim o As New MailSetup
            o.Show()
        Else
            Dim x As New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub
End Class
