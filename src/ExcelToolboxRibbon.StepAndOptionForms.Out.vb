' Out of the build: the handlers of ExcelToolboxRibbon.CleanSelectedText.vb whose targets stand in no file under any name yet
' (README names each with what it waits for). They come back into ExcelToolboxRibbon.CleanSelectedText.vb once they compile.
Imports Microsoft.Office.Tools.Ribbon
Imports StringResources
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ExcelToolboxRibbon

    ''' <summary>
    ''' Unlike the window launchers further down, this handler and the next two run a step directly
    ''' with no arguments, so the clicked control's Tag is used only in the MessageDialog branch.
    ''' </summary>
    Private Sub ShowMessageForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles SecondButton.Click
        ' A negative GetKeyState(17) result always takes the Else branch, which opens
        ' MessageDialog with the sender's Tag instead of running the step.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            RunGJyeStep()
        Else
            Dim contentForm As New MessageDialog
            contentForm.Tag = sender.Tag
            contentForm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same shape as ShowMessageForm but runs RunBQStep; with no Handles clause it runs only where
    ''' it is wired to an event by other code.
    ''' </summary>
    Private Sub StartBQStep(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            RunBQStep()
        Else
            Dim contentForm As New MessageDialog
            contentForm.Tag = sender.Tag
            contentForm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Runs RunDJStep under the same check; there is no Try here, so an exception from the step
    ''' goes back to the ribbon's event caller.
    ''' </summary>
    Private Sub StartDJStep(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            RunDJStep()
        Else
            Dim contentForm As New MessageDialog
            contentForm.Tag = sender.Tag
            contentForm.Show()
        End If
    End Sub

    '选项设置
    Private Sub ShowOptionsForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles ButtonSix.Click
        ' OptionsForm is shown modeless and created anew on each click, so repeated clicks open
        ' separate instances rather than reusing one.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim optionsForm As New OptionsForm
            optionsForm.Tag = sender.Tag
            optionsForm.Show()
        Else
            Dim contentForm As New MessageDialog
            contentForm.Tag = sender.Tag
            contentForm.Show()
        End If
    End Sub

    ''' <summary>
    ''' sender is Object, so sender.Tag is late-bound and throws at run time if the clicked control
    ''' has no Tag member.
    ''' </summary>
    Private Sub ShowDetailForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim detailForm As New DetailForm3
            detailForm.Tag = sender.Tag
            detailForm.Show()
        Else
            Dim contentForm As New MessageDialog
            contentForm.Tag = sender.Tag
            contentForm.Show()
        End If
    End Sub

    '切换按钮标题并显示状态窗体
    Private Sub ToggleRibbonLabel(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' Checked already holds the new state when the click event runs, so the label follows
            ' it.
            If QuickToggleButton.Checked Then
                QuickToggleButton.Label = StringLookup.GetString(316482)
            Else
                QuickToggleButton.Label = StringLookup.GetString(234538)
            End If
            ' The label is already updated when this form opens, and it receives the clicked
            ' control's Tag.
            Dim toggleStateForm As New ToggleStateForm
            toggleStateForm.Tag = sender.Tag
            toggleStateForm.Show()
        Else
            ' This branch leaves the label as it was, even though Checked has already changed, so
            ' label and Checked state differ until the next click.
            Dim contentForm As New MessageDialog
            contentForm.Tag = sender.Tag
            contentForm.Show()
        End If
    End Sub

    '帮助
    Private Sub ShowHelpForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' HelpForm2 is the window for the non-negative result; the other branch still shows
            ' MessageDialog, as every handler here does.
            Dim helpForm As New HelpForm2
            helpForm.Tag = sender.Tag
            helpForm.Show()
        Else
            Dim contentForm As New MessageDialog
            contentForm.Tag = sender.Tag
            contentForm.Show()
        End If
    End Sub

    Private Sub ShowProcessForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' ProcessForm is shown modeless, so the handler returns at once.
            Dim processForm As New ProcessForm
            processForm.Tag = sender.Tag
            processForm.Show()
        Else
            Dim contentForm As New MessageDialog
            contentForm.Tag = sender.Tag
            contentForm.Show()
        End If
    End Sub

    Private Sub ShowExportForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' ExportForm is a separate type from ExportForm2; this handler uses ExportForm.
            Dim exportForm As New ExportForm
            exportForm.Tag = sender.Tag
            exportForm.Show()
        Else
            Dim contentForm As New MessageDialog
            contentForm.Tag = sender.Tag
            contentForm.Show()
        End If
    End Sub

    '未注册时显示注册提示
    Private Sub ShowAboutForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles VbaButton.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' With no registration code the registration tip is shown modally instead of the tool
            ' window.
            If ExcelTools.ExcelHelper.RegistrationCode = "" Then
                ' ShowDialog blocks until the tip closes, the tip receives no Tag, and LogForm is
                ' not opened on that click.
                Dim registerTip As New ZCTIP
                registerTip.ShowDialog()
            Else
                Dim logForm As New LogForm
                logForm.Tag = sender.Tag
                logForm.Show()
            End If
        Else
            Dim contentForm As New MessageDialog
            contentForm.Tag = sender.Tag
            contentForm.Show()
        End If
    End Sub

    Private Sub ShowPreviewForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' Same registration check as ShowAboutForm: an empty code shows the modal ZCTIP and
            ' PreviewForm4 stays closed for this click.
            If ExcelTools.ExcelHelper.RegistrationCode = "" Then
                Dim registerTip As New ZCTIP
                registerTip.ShowDialog()
            Else
                Dim previewForm As New PreviewForm4
                previewForm.Tag = sender.Tag
                previewForm.Show()
            End If
        Else
            Dim contentForm As New MessageDialog
            contentForm.Tag = sender.Tag
            contentForm.Show()
        End If
    End Sub
End Class
