' Ribbon click handlers that each open a modeless tool window, choosing between the handler's own
' form and a shared MessageDialog with a single key-state test. Every handler passes key code 17
' to WorkbookHelpers.AddInHelpers.GetKeyState. A non-negative result creates and shows the
' handler's form. A negative result shows a MessageDialog whose Tag holds a property value read
' from the clicked control. No window reference is kept, so each click builds a fresh instance,
' and ToggleSearchOption alone also changes ribbon state through rbQYYC.
Partial Public Class ToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Private Sub ShowReportForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' The branch depends only on the sign of the returned value compared with zero. A return
        ' of 0 or 1 opens ReportForm4, while a negative value such as -127 takes the dialog
        ' branch.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' Show is modeless, so the handler returns at once and the form lives on its own. A
            ' second click opens another ReportForm4 rather than reusing or focusing the first
            ' one.
            Dim 窗口 As New ReportForm4()
            窗口.Show()
        Else
            ' CallByName with CallType.Get reads, by late binding at run time, the property of
            ' sender whose name comes from GetString(16480). The value is stored in Tag for the
            ' dialog to use, and if sender has no such property the call throws before the dialog
            ' is shown.
            Dim 窗口 As New MessageDialog()
            窗口.Tag = CallByName(sender, StringTable.StringTable.GetString(16480), CallType.Get)
            窗口.Show()
        End If
    End Sub

    ''' <summary>
    ''' Follows the same key test and branches as ShowReportForm, and a non-negative result opens a
    ''' new ExportForm2.
    ''' </summary>
    Private Sub ShowExportForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim 窗口 As New ExportForm2()
            窗口.Show()
        Else
            ' The dialog Tag is filled the same way as in ShowReportForm, from the named property
            ' of sender.
            Dim 窗口 As New MessageDialog()
            窗口.Tag = CallByName(sender, StringTable.StringTable.GetString(16480), CallType.Get)
            窗口.Show()
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern, with ImportForm3 as the window for the non-negative branch.
    ''' </summary>
    Private Sub ShowImportForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim 窗口 As New ImportForm3()
            窗口.Show()
        Else
            Dim 窗口 As New MessageDialog()
            窗口.Tag = CallByName(sender, StringTable.StringTable.GetString(16480), CallType.Get)
            窗口.Show()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one also updates ribbon state before opening its window.
    ''' </summary>
    Private Sub ToggleSearchOption(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' The label tracks the current Checked value, using string 18268 when checked and 7818
            ' otherwise. The dialog branch leaves the label untouched, so after that path the
            ' label can disagree with Checked.
            If rbQYYC.Checked Then
                rbQYYC.Label = StringTable.StringTable.GetString(18268)
            Else
                rbQYYC.Label = StringTable.StringTable.GetString(7818)
            End If
            ' SearchForm opens only after the label is set, so the form is shown with the
            ' relabelled control already in place.
            Dim 窗口 As New SearchForm()
            窗口.Show()
        Else
            ' The dialog branch skips the relabel step entirely.
            Dim 窗口 As New MessageDialog()
            窗口.Tag = CallByName(sender, StringTable.StringTable.GetString(16480), CallType.Get)
            窗口.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same key test as the other handlers, and FilterForm opens on a non-negative result.
    ''' </summary>
    Private Sub ShowFilterForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim 窗口 As New FilterForm()
            窗口.Show()
        Else
            Dim 窗口 As New MessageDialog()
            窗口.Tag = CallByName(sender, StringTable.StringTable.GetString(16480), CallType.Get)
            窗口.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same key test as the other handlers, opening SheetForm.
    ''' </summary>
    Private Sub ShowSheetForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim 窗口 As New SheetForm()
            窗口.Show()
        Else
            Dim 窗口 As New MessageDialog()
            窗口.Tag = CallByName(sender, StringTable.StringTable.GetString(16480), CallType.Get)
            窗口.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same key test as the other handlers, opening ChartForm.
    ''' </summary>
    Private Sub ShowChartForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim 窗口 As New ChartForm()
            窗口.Show()
        Else
            Dim 窗口 As New MessageDialog()
            窗口.Tag = CallByName(sender, StringTable.StringTable.GetString(16480), CallType.Get)
            窗口.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same key test as the other handlers, opening PrintForm.
    ''' </summary>
    Private Sub ShowPrintForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim 窗口 As New PrintForm()
            窗口.Show()
        Else
            Dim 窗口 As New MessageDialog()
            窗口.Tag = CallByName(sender, StringTable.StringTable.GetString(16480), CallType.Get)
            窗口.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same key test as the other handlers, opening ColorForm.
    ''' </summary>
    Private Sub ShowColorForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim 窗口 As New ColorForm()
            窗口.Show()
        Else
            Dim 窗口 As New MessageDialog()
            窗口.Tag = CallByName(sender, StringTable.StringTable.GetString(16480), CallType.Get)
            窗口.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same key test as the other handlers, opening StyleForm.
    ''' </summary>
    Private Sub ShowStyleForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim 窗口 As New StyleForm()
            窗口.Show()
        Else
            Dim 窗口 As New MessageDialog()
            窗口.Tag = CallByName(sender, StringTable.StringTable.GetString(16480), CallType.Get)
            窗口.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same key test as the other handlers, opening TableForm.
    ''' </summary>
    Private Sub ShowTableForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim 窗口 As New TableForm()
            窗口.Show()
        Else
            Dim 窗口 As New MessageDialog()
            窗口.Tag = CallByName(sender, StringTable.StringTable.GetString(16480), CallType.Get)
            窗口.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same key test as the other handlers, opening FormulaForm.
    ''' </summary>
    Private Sub ShowFormulaForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim 窗口 As New FormulaForm()
            窗口.Show()
        Else
            Dim 窗口 As New MessageDialog()
            窗口.Tag = CallByName(sender, StringTable.StringTable.GetString(16480), CallType.Get)
            窗口.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same key test as the other handlers, opening LogForm.
    ''' </summary>
    Private Sub ShowLogForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim 窗口 As New LogForm()
            窗口.Show()
        Else
            Dim 窗口 As New MessageDialog()
            窗口.Tag = CallByName(sender, StringTable.StringTable.GetString(16480), CallType.Get)
            窗口.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same key test as the other handlers, opening MacroForm.
    ''' </summary>
    Private Sub ShowMacroForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim 窗口 As New MacroForm()
            窗口.Show()
        Else
            Dim 窗口 As New MessageDialog()
            窗口.Tag = CallByName(sender, StringTable.StringTable.GetString(16480), CallType.Get)
            窗口.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same key test as the other handlers, opening GridForm.
    ''' </summary>
    Private Sub ShowGridForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim 窗口 As New GridForm()
            窗口.Show()
        Else
            Dim 窗口 As New MessageDialog()
            窗口.Tag = CallByName(sender, StringTable.StringTable.GetString(16480), CallType.Get)
            窗口.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same key test as the other handlers, opening NoteForm.
    ''' </summary>
    Private Sub ShowNoteForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim 窗口 As New NoteForm()
            窗口.Show()
        Else
            Dim 窗口 As New MessageDialog()
            窗口.Tag = CallByName(sender, StringTable.StringTable.GetString(16480), CallType.Get)
            窗口.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same key test as the other handlers, opening ReviewForm. Any change to the shared branching
    ''' has to be repeated in every handler because none of them call a common helper.
    ''' </summary>
    Private Sub ShowReviewForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim 窗口 As New ReviewForm()
            窗口.Show()
        Else
            ' As in every other handler, the dialog gets a new instance per click, with Tag read
            ' from sender.
            Dim 窗口 As New MessageDialog()
            窗口.Tag = CallByName(sender, StringTable.StringTable.GetString(16480), CallType.Get)
            窗口.Show()
        End If
    End Sub
End Class
