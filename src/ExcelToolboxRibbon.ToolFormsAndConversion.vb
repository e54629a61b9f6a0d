' Ribbon click handlers for the add-in's tools, all following one pattern: each asks
' WorkbookHelpers.AddInHelpers.GetKeyState(17), and a non-negative result opens that button's tool
' form or runs its tool routine. A negative result opens a MessageDialog carrying the clicked
' control's Tag instead. The text/number conversion handler is the only one that touches cells: it
' checks for an open workbook, a selection of the expected type and an unprotected sheet, narrows
' the selection with GetUsableRange, then asks Yes/No/Cancel and rewrites each cell with screen
' updating off. Forms open either through ShowToolForm or directly with Show or ShowDialog.
Imports Microsoft.Office.Tools.Ribbon
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ExcelToolboxRibbon
    Inherits RibbonBase

    ''' <summary>
    ''' Unlike most handlers here, the MessageDialog fallback is opened with Show rather than
    ''' through ShowToolForm.
    ''' </summary>
    Private Sub ShowPreviewFormOnClick(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim xg = New PreviewForm3() With {.Tag = sender.Tag}
            ShowToolForm(xg)
        Else
            Dim xg = New MessageDialog() With {.Tag = sender.Tag}
            xg.Show()
        End If
    End Sub

    Private Sub ConvertTextNumbersOnClick(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        Dim g As Object
        Dim s As Excel.Range
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Try
                Dim targetRange As Excel.Range
                Dim app As Excel.Application = ExcelTools.ExcelHelper.ExcelApp
                ' With no workbook open there is no ActiveSheet to cast, so the handler leaves
                ' before reading it.
                If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                    Return
                End If
                Dim sheet As Excel.Worksheet = CType(app.ActiveSheet, Excel.Worksheet)
                ' Only continues when the selection's type name equals the looked-up resource
                ' text; any other selection ends the click silently.
                If CStr(GetTypeName(app.Selection)) <> ResourceStrings.Messages.GetString(624) Then
                    Return
                End If
                ' Writing to locked cells of a protected sheet raises an error, so the user is
                ' told and no cell changes.
                If sheet.ProtectContents Then
                    MsgBox(ResourceStrings.Messages.GetString(311632), MsgBoxStyle.Information, ResourceStrings.Messages.GetString(572))
                    Return
                End If
                ' GetUsableRange is called with argument 3; a result of Nothing means there is
                ' nothing to convert.
                targetRange = AppHost.ActionHelper.GetUsableRange(CType(app.Selection, Excel.Range), 3)
                If targetRange Is Nothing Then
                    Return
                End If
                ' MsgBox returns 6 for Yes, 7 for No and 2 for Cancel. Yes turns numeric text into
                ' numbers, No turns numbers into formatted text, and Cancel stops before any cell
                ' changes.
                Dim answer As Integer = MsgBox(ResourceStrings.Messages.GetString(311668), MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, ResourceStrings.Messages.GetString(572))
                If answer = 2 Then
                    Return
                End If
                ' Screen updating goes off only after every early exit, so each path past here
                ' must restore it; the Catch does so on failure.
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
                ExcelHelpers.SheetTools.PrepareRange(targetRange, 0)
                For Each s In targetRange
                    g = s.Value
                    If answer = 6 Then
                        ' Only values whose type name matches the looked-up text are cleaned and
                        ' parsed. Clean strips non-printing characters before trimming, so a text
                        ' "12" padded with such characters and spaces ends up stored as the number
                        ' 12.
                        If CStr(GetTypeName(g)) = ResourceStrings.Messages.GetString(13904) Then
                            g = ExcelTools.ExcelHelper.ExcelApp.WorksheetFunction.Clean(CStr(g))
                            g = TrimText(ToText(g))
                            If IsNumeric(g) Then
                                ' The looked-up text is removed, and CDbl reads the rest the way
                                ' IsNumeric accepted it.
                                g = Replace(CStr(ToText(g)), ResourceStrings.Messages.GetString(10790), "")
                                s.Value = CDbl(g)
                            End If
                        Else
                            ' Any other value is written back through Formula, which makes Excel
                            ' re-read the cell's current entry.
                            s.Formula = s.Value
                        End If
                    Else
                        ' No branch: numeric values are replaced by FormatNumberText applied with
                        ' the looked-up pattern; non-numeric cells are re-entered through Formula
                        ' as in the Yes branch.
                        If IsNumeric(g) Then
                            s.Value = FormatNumberText(ResourceStrings.Messages.GetString(62228), CStr(g))
                        Else
                            s.Formula = s.Value
                        End If
                    End If
                Next
                app = Nothing
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                ShowStatusMessage(ResourceStrings.Messages.GetString(311774))
            Catch ex As Exception
                ' Restores screen updating so an exception partway through the loop does not leave
                ' Excel frozen; cells already rewritten keep their new values.
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                MsgBox(ex.Message, MsgBoxStyle.Information, ResourceStrings.Messages.GetString(572))
            End Try
        Else
            Dim xg As New MessageDialog()
            SetFormTag(xg, sender.Tag)
            xg.Show()
        End If
    End Sub

    Private Sub RunDefaultToolOnClick(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            RunDefaultTool()
        Else
            Dim xg As New MessageDialog()
            SetFormTag(xg, sender.Tag)
            xg.Show()
        End If
    End Sub

    ''' <summary>
    ''' Bound to DataCleanButton.Click; a non-negative key state runs RunSecondaryTool instead of
    ''' opening a form.
    ''' </summary>
    Private Sub AddTaggedDetailItem(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles DataCleanButton.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            RunSecondaryTool()
        Else
            Dim xg = New MessageDialog() With {.Tag = sender.Tag}
            ShowToolForm(xg)
        End If
    End Sub

    ''' <summary>
    ''' Bound to FilterButton3.Click; ListForm2 gets its Tag through SetFormTag before ShowToolForm
    ''' opens it.
    ''' </summary>
    Private Sub AddListFormItems(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles FilterButton3.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim xg As New ListForm2()
            SetFormTag(xg, sender.Tag)
            ShowToolForm(xg)
        Else
            Dim xg = New MessageDialog() With {.Tag = sender.Tag}
            ShowToolForm(xg)
        End If
    End Sub

    ''' <summary>
    ''' A non-negative key state runs RunTertiaryTool; otherwise a MessageDialog is tagged and shown
    ''' through ShowToolForm.
    ''' </summary>
    Private Sub AddDetailControlItem(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            RunTertiaryTool()
        Else
            Dim 窗体 As New MessageDialog()
            SetFormTag(窗体, sender.Tag)
            ShowToolForm(窗体)
        End If
    End Sub

    ''' <summary>
    ''' InfoForm2 opens with Show, bypassing ShowToolForm, while its MessageDialog fallback goes
    ''' through ShowToolForm.
    ''' </summary>
    Private Sub ShowInfoFormOnClick(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim xg = New InfoForm2() With {.Tag = sender.Tag}
            xg.Show()
        Else
            Dim xg = New MessageDialog() With {.Tag = sender.Tag}
            ShowToolForm(xg)
        End If
    End Sub

    ''' <summary>
    ''' Bound to AutoSaveToggle.Click. The label follows the toggle returned by GetToggleButton:
    ''' when checked it is set through SetToggleLabel, otherwise assigned directly. TaggedPanel
    ''' opens in both cases.
    ''' </summary>
    Private Sub UpdateToggleButtonLabel(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles AutoSaveToggle.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            If CType(GetToggleButton(Me), RibbonToggleButton).Checked Then
                SetToggleLabel(AutoSaveToggle, ResourceStrings.Messages.GetString(311826))
            Else
                AutoSaveToggle.Label = ResourceStrings.Messages.GetString(229960)
            End If
            Dim xg = New TaggedPanel() With {.Tag = sender.Tag}
            ShowToolForm(xg)
        Else
            Dim xg = New MessageDialog() With {.Tag = sender.Tag}
            ShowToolForm(xg)
        End If
    End Sub

    ''' <summary>
    ''' Both SummaryForm3 and the fallback dialog open with Show; only the fallback is tagged
    ''' through SetFormTag.
    ''' </summary>
    Private Sub ShowSummaryFormOnClick(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim xg = New SummaryForm3() With {.Tag = sender.Tag}
            xg.Show()
        Else
            Dim xg As New MessageDialog()
            SetFormTag(xg, sender.Tag)
            xg.Show()
        End If
    End Sub

    Private Sub ShowConfigFormOnClick(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim xg = New ConfigForm() With {.Tag = sender.Tag}
            ShowToolForm(xg)
        Else
            Dim xg = New MessageDialog() With {.Tag = sender.Tag}
            xg.Show()
        End If
    End Sub

    ''' <summary>
    ''' Both branches tag their form through SetFormTag and open it through ShowToolForm.
    ''' </summary>
    Private Sub AddReportFormItem(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim xg As New ReportForm4()
            SetFormTag(xg, sender.Tag)
            ShowToolForm(xg)
        Else
            Dim xg As New MessageDialog()
            SetFormTag(xg, sender.Tag)
            ShowToolForm(xg)
        End If
    End Sub

    Private Sub ShowOptionsDialogOnClick(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' When RegistrationCode is empty, RegistrationTipForm opens modally with ShowDialog
            ' and blocks until closed; otherwise DetailsForm opens modelessly.
            If ExcelTools.ExcelHelper.RegistrationCode <> "" Then
                Dim xg = New DetailsForm() With {.Tag = sender.Tag}
                xg.Show()
            Else
                Dim xg As New RegistrationTipForm()
                xg.ShowDialog()
            End If
        Else
            Dim xg = New MessageDialog() With {.Tag = sender.Tag}
            xg.Show()
        End If
    End Sub
End Class
