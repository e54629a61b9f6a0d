Imports Microsoft.Office.Tools.Ribbon

''' <summary>
''' Each handler follows one pattern: check feature level 17, then open a modeless tool window
''' or ItemForm, copying the same sender property into the new form's Tag.
''' </summary>
Public Class ExcelToolboxRibbon
    Inherits RibbonBase

    ''' <summary>
    ''' A non-negative GetKeyState(17) opens SummaryForm, and a negative one opens MessageDialog.
    ''' Both get as Tag the sender property whose name ResourceStrings.Messages.GetString(63412)
    ''' returns, read late-bound with CallByName. A sender lacking that property raises an exception
    ''' and no window opens. The handlers below repeat this shape with a different tool form.
    ''' </summary>
    Private Sub ShowSummary(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim summary As New SummaryForm With {.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)}
            ' Show is modeless, so the handler returns at once. Each click builds a new
            ' SummaryForm, and repeated clicks leave several windows open.
            summary.Show()
        Else
            ' Assigning Tag after construction has the same effect as the object initializer
            ' used in other handlers. In both forms Tag is set before Show, so the form can
            ' read it from its Load event onward.
            Dim infoForm As New MessageDialog()
            infoForm.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)
            infoForm.Show()
        End If
    End Sub

    ''' <summary>
    ''' This uses the same branch as ShowSummary, but the tool side opens DetailForm3 after a short
    ''' pause.
    ''' </summary>
    Private Sub ShowDetailAndWait(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' The thread raising the ribbon event is blocked for 200 ms before the form is
            ' built, and Excel does not respond during that wait. Only this handler waits; the
            ' others open their window at once.
            Threading.Thread.Sleep(200)
            ' DetailForm3 is built only after the sleep, so its Tag is read from the sender after
            ' the pause.
            Dim detail As New DetailForm3 With {.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)}
            detail.Show()
        Else
            Dim infoForm As New MessageDialog With {.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)}
            infoForm.Show()
        End If
    End Sub

    ''' <summary>
    ''' The tool side opens TableForm. The handler reads no table value itself and only passes the
    ''' sender property on as Tag.
    ''' </summary>
    Private Sub ShowTableValue(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim table As New TableForm()
            table.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)
            table.Show()
        Else
            Dim infoForm As New MessageDialog With {.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)}
            infoForm.Show()
        End If
    End Sub

    ''' <summary>
    ''' The tool side opens ChartForm; the only choice between it and the notice is the
    ''' GetKeyState(17) test.
    ''' </summary>
    Private Sub ShowChartOrInfo(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim chart As New ChartForm()
            chart.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)
            chart.Show()
        Else
            Dim infoForm As New MessageDialog With {.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)}
            infoForm.Show()
        End If
    End Sub

    ''' <summary>
    ''' The tool side opens FilterForm, and MessageDialog is shown only when GetKeyState(17) is
    ''' negative.
    ''' </summary>
    Private Sub ShowInfoMessage(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim filter As New FilterForm With {.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)}
            filter.Show()
        Else
            Dim infoForm As New MessageDialog()
            infoForm.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)
            infoForm.Show()
        End If
    End Sub

    ''' <summary>
    ''' No data is exported here; the handler only opens ExportForm2, which receives the sender
    ''' property as Tag.
    ''' </summary>
    Private Sub ExportItemData(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim export As New ExportForm2()
            export.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)
            export.Show()
        Else
            Dim infoForm As New MessageDialog()
            infoForm.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)
            infoForm.Show()
        End If
    End Sub

    ''' <summary>
    ''' This opens PrintForm modeless; nothing is printed or previewed by this handler itself.
    ''' </summary>
    Private Sub ShowPrintPreview(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim print As New PrintForm With {.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)}
            print.Show()
        Else
            Dim infoForm As New MessageDialog()
            infoForm.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)
            infoForm.Show()
        End If
    End Sub

    ''' <summary>
    ''' This opens SearchForm2. No search runs here, and the Tag value is the only input the form
    ''' gets from this handler.
    ''' </summary>
    Private Sub ShowSearchResult(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim search As New SearchForm2 With {.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)}
            search.Show()
        Else
            Dim infoForm As New MessageDialog With {.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)}
            infoForm.Show()
        End If
    End Sub

    ''' <summary>
    ''' This opens RegExTest modeless with the sender property as Tag; no pattern is passed to it
    ''' here.
    ''' </summary>
    Private Sub ShowRegexTest(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim regexForm As New RegExTest()
            regexForm.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)
            regexForm.Show()
        Else
            Dim infoForm As New MessageDialog()
            infoForm.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)
            infoForm.Show()
        End If
    End Sub

    ''' <summary>
    ''' OptionForm opens with Show, not ShowDialog, so Excel stays usable while the options window
    ''' is open.
    ''' </summary>
    Private Sub ShowOptionsDialog(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim options As New OptionForm With {.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)}
            options.Show()
        Else
            Dim infoForm As New MessageDialog With {.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)}
            infoForm.Show()
        End If
    End Sub

    ''' <summary>
    ''' This opens ValueForm. Unlike several handlers in the other parts of this class, none of the
    ''' handlers here checks for an open workbook, so the tool form opens even when Excel has no
    ''' workbook.
    ''' </summary>
    Private Sub ShowValueDialog(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim valueDialog As New ValueForm()
            valueDialog.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)
            valueDialog.Show()
        Else
            Dim infoForm As New MessageDialog()
            infoForm.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)
            infoForm.Show()
        End If
    End Sub

    ''' <summary>
    ''' This opens HelpForm2, using the same Tag source as every other handler in this file.
    ''' </summary>
    Private Sub ShowHelpTopic(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim help As New HelpForm2 With {.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)}
            help.Show()
        Else
            Dim infoForm As New MessageDialog With {.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)}
            infoForm.Show()
        End If
    End Sub

    ''' <summary>
    ''' This opens ImportForm2. As with the other handlers here, the form is created fresh on each
    ''' click and kept only in a local variable, so the handler holds no reference to it after Show.
    ''' </summary>
    Private Sub ShowImportDialog(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim import As New ImportForm2()
            import.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)
            import.Show()
        Else
            Dim infoForm As New MessageDialog()
            infoForm.Tag = CallByName(sender, ResourceStrings.Messages.GetString(63412), CallType.Get)
            infoForm.Show()
        End If
    End Sub
End Class
