' Out of the build: the handlers of ExcelToolboxRibbon.AboutTableAndGroupHiding.vb whose targets stand in no file under any name yet
' (README names each with what it waits for). They come back into ExcelToolboxRibbon.AboutTableAndGroupHiding.vb once they compile.
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon

    ''' <summary>
    ''' The Handles clause wires this method to PTYJ.Click directly. Methods in this part without a
    ''' Handles clause run only if they are attached some other way, such as with AddHandler.
    ''' </summary>
    Private Sub OnSendMailClick(sender As Object, e As RibbonControlEventArgs) Handles PTYJ.Click
        ' A negative result from GetKeyState(17) sends every tool button to ContentForm instead of
        ' its tool. Each handler below repeats this test, so keep them in step.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim mail As New PTMail()
            ' These handlers copy the sender's Tag into the form's Tag. The list-and-sheet
            ' handlers copy the sender's Image instead.
            mail.Tag = sender.Tag
            mail.Show()
        Else
            Dim bg1 As New MessageDialog()
            bg1.Tag = sender.Tag
            bg1.Show()
        End If
    End Sub

    Private Sub OnReplyMailClick(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' The object initializer sets Tag before Show. The result is the same as the separate
            ' assignment in OnSendMailClick.
            Dim mail As New PTMail With {.Tag = sender.Tag}
            mail.Show()
        Else
            Dim bg1 As New MessageDialog()
            bg1.Tag = sender.Tag
            bg1.Show()
        End If
    End Sub

    Private Sub HideGroupOnMismatch(sender As Object, e As RibbonControlEventArgs)
        ' The setting is compared with the exact text "False". An empty setting, "True", or any
        ' other text leaves grpCS as it is. Nothing in this method sets the group visible again.
        If ExcelTools.ExcelHelper.ReadSetting("启用辅助") = "False" Then
            grpCS.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' This is the same test as HideGroupOnMismatch, despite the opposite wording of the name; only
    ''' the group it hides (grpHZ) differs.
    ''' </summary>
    Private Sub HideSecondGroupOnMatch(sender As Object, e As RibbonControlEventArgs)
        If ExcelTools.ExcelHelper.ReadSetting("启用辅助") = "False" Then
            grpHZ.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same test again; it hides grpPL.
    ''' </summary>
    Private Sub HideThirdGroupOnMatch(sender As Object, e As RibbonControlEventArgs)
        If ExcelTools.ExcelHelper.ReadSetting("启用辅助") = "False" Then
            grpPL.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same test again; it hides grpCLGJ, despite the "Mismatch" in its name.
    ''' </summary>
    Private Sub HideFourthGroupOnMismatch(sender As Object, e As RibbonControlEventArgs)
        If ExcelTools.ExcelHelper.ReadSetting("启用辅助") = "False" Then
            grpCLGJ.Visible = False
        End If
    End Sub

    Private Sub OnResultClick(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' ResultForm3 opens modelessly with the sender's Tag. No workbook check is made first.
            Dim result As New ResultForm3()
            result.Tag = sender.Tag
            result.Show()
        Else
            Dim bg1 As New MessageDialog With {.Tag = sender.Tag}
            bg1.Show()
        End If
    End Sub

    Private Sub OnPreviewClick(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim panel As New ItemPanel With {.Tag = sender.Tag}
            panel.Show()
        Else
            Dim bg1 As New MessageDialog()
            bg1.Tag = sender.Tag
            bg1.Show()
        End If
    End Sub

    Private Sub OnWorkbookCheckClick(sender As Object, e As RibbonControlEventArgs)
        ' The toggle is refreshed from ExcelHelper.ToggleState on every click, before the GetKeyState check,
        ' so it updates even when the tool does not open.
        If ExcelTools.ExcelHelper.ToggleState Then
            Me.ZBTS.Checked = True
        Else
            Me.ZBTS.Checked = False
        End If
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' Of the handlers in this part, only this one requires an open workbook. With none, it
            ' shows a Critical box whose text and title come from StringLookup.T6heubNnbQ4, and no
            ' window opens.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count <> 0 Then
                Dim wb As New WorkbookForm With {.Tag = sender.Tag}
                wb.Show()
            Else
                MsgBox(StringResources.StringLookup.T6heubNnbQ4(245714), MsgBoxStyle.Critical, StringResources.StringLookup.T6heubNnbQ4(1158))
            End If
        Else
            Dim bg1 As New MessageDialog With {.Tag = sender.Tag}
            bg1.Show()
        End If
    End Sub

    Private Sub OnInputClick(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim input As New InputForm()
            input.Tag = sender.Tag
            input.Show()
        Else
            Dim bg1 As New MessageDialog With {.Tag = sender.Tag}
            bg1.Show()
        End If
    End Sub

    Private Sub OnGenerateClick(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' ExportJob is created and shown like a form. It receives the sender's Tag like the
            ' other tools.
            Dim job As New ExportJob()
            job.Tag = sender.Tag
            job.Show()
        Else
            Dim bg1 As New MessageDialog()
            bg1.Tag = sender.Tag
            bg1.Show()
        End If
    End Sub

    Private Sub OnExportClick(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim preview As New PreviewForm2()
            preview.Tag = sender.Tag
            preview.Show()
        Else
            Dim bg1 As New MessageDialog With {.Tag = sender.Tag}
            bg1.Show()
        End If
    End Sub

    ''' <summary>
    ''' This method is wired to Button6.Click through its Handles clause.
    ''' </summary>
    Private Sub OnRefreshClick(sender As Object, e As RibbonControlEventArgs) Handles Button6.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim message As New MessageForm With {.Tag = sender.Tag}
            message.Show()
        Else
            Dim bg1 As New MessageDialog()
            bg1.Tag = sender.Tag
            bg1.Show()
        End If
    End Sub

    Private Sub OnCopyClick(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim zf As New CopyForm()
            zf.Tag = sender.Tag
            zf.Show()
        Else
            Dim bg1 As New MessageDialog()
            bg1.Tag = sender.Tag
            bg1.Show()
        End If
    End Sub

    ''' <summary>
    ''' This method is wired to Button14.Click through its Handles clause.
    ''' </summary>
    Private Sub OnNotifyClick(sender As Object, e As RibbonControlEventArgs) Handles Button14.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim notice As New NoticeForm With {.Tag = sender.Tag}
            notice.Show()
        Else
            Dim bg1 As New MessageDialog With {.Tag = sender.Tag}
            bg1.Show()
        End If
    End Sub
End Class
