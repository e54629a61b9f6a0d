' Out of the build: the handlers of ExcelToolboxRibbon.SavePathSettings.vb whose targets stand in no file under any name yet
' (README names each with what it waits for). They come back into ExcelToolboxRibbon.SavePathSettings.vb once they compile.
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon

    ''' <summary>
    ''' Branch order matters: the Ctrl test (a negative GetKeyState(17), as in the other launchers)
    ''' comes first, so a Ctrl-click opens MessageDialog with the button's Tag even when
    ''' RegisteredUser is empty. Only without Ctrl does an empty RegisteredUser lead to ZCTIP, which
    ''' gets no Tag. Otherwise ProgressForm2 opens carrying the Tag.
    ''' </summary>
    Private Sub ShowProgressForm(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim itemDialog As New MessageDialog()
            itemDialog.Tag = sender.Tag
            itemDialog.Show()
        ElseIf ExcelTools.ExcelHelper.RegisteredUser = "" Then
            Dim tipDialog As New ZCTIP()
            tipDialog.Show()
        Else
            Dim progressDialog As New ProgressForm2()
            progressDialog.Tag = sender.Tag
            progressDialog.Show()
        End If
    End Sub

    Private Sub ShowTaggedForm(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim itemDialog As New MessageDialog()
            itemDialog.Tag = sender.Tag
            itemDialog.Show()
        ElseIf ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
            ' With no workbook open the handler stops at a critical message box, whose text and
            ' caption come from ResourceStrings.Messages. This check runs before the registration
            ' check, so ZCTIP never appears while Excel has no workbooks.
            MsgBox(ResourceStrings.Messages.GetString(241056), MsgBoxStyle.Critical, ResourceStrings.Messages.GetString(572))
        ElseIf ExcelTools.ExcelHelper.RegisteredUser = "" Then
            Dim tipDialog As New ZCTIP()
            tipDialog.Show()
        Else
            ' The object initializer copies the sender's Tag into ToolboxForm33 before its first
            ' Show.
            Dim taggedDialog As New ToolboxForm33() With {.Tag = sender.Tag}
            taggedDialog.Show()
            taggedDialog.Show()
        End If
    End Sub

    Private Sub ShowAndFocusPanel(sender As Object, e As RibbonControlEventArgs)
        ' The test is written the other way round here: >= 0 means Ctrl is not held. A plain click
        ' therefore opens the panel and a Ctrl-click opens MessageDialog, the same split as the <
        ' 0 handlers.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim panel As New FocusPanelForm()
            panel.Tag = sender.Tag
            panel.Show()
            ' GetFocusTarget picks something from the shown panel, and CType throws
            ' InvalidCastException unless that result is a Control. Focus is called after Show
            ' because WinForms lets only a visible control take focus.
            CType(GetFocusTarget(panel), System.Windows.Forms.Control).Focus()
        Else
            Dim itemDialog As New MessageDialog() With {.Tag = sender.Tag}
            itemDialog.Show()
        End If
    End Sub

    Private Sub ShowSettingsForm(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim summaryDialog As New SummaryForm2() With {.Tag = sender.Tag}
            summaryDialog.Show()
        Else
            Dim itemDialog As New MessageDialog()
            itemDialog.Tag = sender.Tag
            itemDialog.Show()
        End If
    End Sub

    ''' <summary>
    ''' ImportForm and the fallback MessageDialog both receive the Tag. Both are shown modelessly
    ''' with Show, so the handler returns at once and the ribbon stays usable.
    ''' </summary>
    Private Sub ShowImportForm2(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim importDialog As New ImportForm()
            importDialog.Tag = sender.Tag
            importDialog.Show()
        Else
            Dim itemDialog As New MessageDialog()
            itemDialog.Tag = sender.Tag
            itemDialog.Show()
        End If
    End Sub

    ''' <summary>
    ''' The Handles clause ties this handler to ClearButton2.Click.
    ''' </summary>
    Private Sub ShowSetupPrompt(sender As Object, e As RibbonControlEventArgs) Handles ClearButton2.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim itemDialog As New MessageDialog()
            itemDialog.Tag = sender.Tag
            itemDialog.Show()
        ElseIf AppHost.ActionHelper.IsConfigured AndAlso Not CanOpenSetup() Then
            MsgBox(ResourceStrings.Messages.GetString(276956), MsgBoxStyle.Information, ResourceStrings.Messages.GetString(572))
        Else
            Dim setupDialog As New SetupForm()
            setupDialog.Tag = sender.Tag
            setupDialog.Show()
        End If
    End Sub

    Private Sub ShowSheetPicker(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim picker As New SheetPicker()
            picker.Tag = sender.Tag
            picker.Show()
        Else
            Dim itemDialog As New MessageDialog() With {.Tag = sender.Tag}
            itemDialog.Show()
        End If
    End Sub

    Private Sub ShowSheetPickerForWorkbook(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim itemDialog As New MessageDialog() With {.Tag = sender.Tag}
            itemDialog.Show()
        ElseIf ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count <> 0 Then
            Dim picker As New SheetPicker()
            picker.Show()
        Else
            MsgBox(ResourceStrings.Messages.GetString(241056), MsgBoxStyle.Critical, ResourceStrings.Messages.GetString(572))
        End If
    End Sub

    Private Sub ShowLogForm(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim logDialog As New LogForm()
            logDialog.Tag = sender.Tag
            logDialog.Show()
        Else
            Dim itemDialog As New MessageDialog() With {.Tag = sender.Tag}
            itemDialog.Show()
        End If
    End Sub
End Class
