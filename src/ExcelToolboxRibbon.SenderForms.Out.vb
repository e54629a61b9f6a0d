' Out of the build: the handlers of ExcelToolboxRibbon.SortAndDbfForms.vb whose targets stand in no file under any name yet, or in
' a form still out of the build (README names each with what it waits for). They come back into
' ExcelToolboxRibbon.SortAndDbfForms.vb once they compile.
Imports Microsoft.Office.Tools.Ribbon


''' <summary>
''' Every handler here follows one pattern. A non-negative GetKeyState(17) opens the handler's own
''' form, otherwise MessageDialog opens. In both cases the form's Tag is read late-bound from the
''' sender with CallByName, using the member name returned by StringLookup.T6heubNnbQ4(65958) rather
''' than a typed property.
''' </summary>
Public Class ExcelToolboxRibbon

    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase
    Private Sub OpenProgressFormFromSender(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim form As New ProgressForm
            ' CallByName resolves the member at run time. If the sender has no member by the
            ' looked-up name, it throws, and nothing in these handlers catches the exception, so
            ' it leaves the click handler.
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        Else
            Dim form As New MessageDialog
            ' The Ctrl branch reads the same member in the same way, so the tool form and
            ' MessageDialog receive identical Tag values.
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        End If
    End Sub
    Private Sub OpenSettingsFormFromSender(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' Each click constructs a new ToolboxForm24 and shows it modelessly, so repeated
            ' clicks open several windows instead of reusing one.
            Dim form As New ToolboxForm24
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        Else
            Dim form As New MessageDialog
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        End If
    End Sub
    Private Sub OpenReportFormFromSender(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' ReportForm3 has no precondition beyond the Ctrl state. ImportSheet_Click's
            ' ReportForm, by contrast, also requires an installed printer.
            Dim form As New ReportForm3
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        Else
            Dim form As New MessageDialog
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        End If
    End Sub
    Private Sub OpenHelpFormFromSender(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim form As New HelpForm
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        Else
            Dim form As New MessageDialog
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        End If
    End Sub
    Private Sub OpenExportFormFromSender(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' This opens ExportForm3; ExportButton_Click opens the different class ExportForm2 and
            ' passes sender.Tag directly.
            Dim form As New ExportForm3
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        Else
            Dim form As New MessageDialog
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        End If
    End Sub
    Private Sub OpenImportFormFromSender(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' ImportForm is the same class ShowImportForm2 opens, but there the Tag comes from
            ' sender.Tag instead of through CallByName.
            Dim form As New ImportForm
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        Else
            Dim form As New MessageDialog
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        End If
    End Sub
    ''' <summary>
    ''' Handles wires this handler to Button28.Click. The workbook check sits inside the non-Ctrl
    ''' branch, so a Ctrl-click shows MessageDialog even when no workbook is open.
    ''' </summary>
    Private Sub CheckWorkbooksAndShowSheetList(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button28.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count <> 0 Then
                Dim form As New SheetListForm
                form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
                form.Show()
            Else
                ' With zero workbooks SheetListForm is never created and the sender's member is
                ' not read. An information box with text and caption from the string table appears
                ' instead.
                MsgBox(StringResources.StringLookup.T6heubNnbQ4(319370), MsgBoxStyle.Information, StringResources.StringLookup.T6heubNnbQ4(1158))
            End If
        Else
            Dim form As New MessageDialog
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        End If
    End Sub
    ''' <summary>
    ''' Handles ties this handler to Button31.Click.
    ''' </summary>
    Private Sub OpenFilterFormFromSender(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button31.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim form As New FilterForm
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        Else
            Dim form As New MessageDialog
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        End If
    End Sub
    Private Sub OpenColumnFormFromSender(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' ColumnForm2 differs from the ColumnForm opened by ColumnButton_Click, and this path
            ' reads the Tag late-bound.
            Dim form As New ColumnForm2
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        Else
            Dim form As New MessageDialog
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        End If
    End Sub
    Private Sub OpenErrorFormFromSender(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim form As New ErrorForm
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        Else
            Dim form As New MessageDialog
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        End If
    End Sub
    ''' <summary>
    ''' Handles ties this handler to Button26.Click, so every click of that button opens a new
    ''' AboutForm or, with Ctrl held, MessageDialog.
    ''' </summary>
    Private Sub OpenAboutFormFromSender(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button26.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim form As New AboutForm
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        Else
            Dim form As New MessageDialog
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        End If
    End Sub
    ''' <summary>
    ''' Handles ties this handler to Button36.Click.
    ''' </summary>
    Private Sub OpenMergeFormFromSender(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button36.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim form As New MergeForm
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        Else
            Dim form As New MessageDialog
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        End If
    End Sub
    Private Sub OpenRangeFormFromSender(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim form As New RangeForm
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        Else
            Dim form As New MessageDialog
            form.Tag = CallByName(a, StringResources.StringLookup.T6heubNnbQ4(65958), CallType.Get)
            form.Show()
        End If
    End Sub
End Class
