' Out of the build: the handlers of ExcelToolboxRibbon.UnmergeCells.vb whose targets stand in no file under any name yet
' (README names each with what it waits for). They come back into ExcelToolboxRibbon.UnmergeCells.vb once they compile.
Imports Microsoft.Office.Tools.Ribbon
Imports Excel = Microsoft.Office.Interop.Excel
Imports ExcelHost
Imports StringResources

Partial Public Class ExcelToolboxRibbon

    ''' <summary>
    ''' The form is chosen by the sign of GetKeyState(17). Zero or more opens NoteForm and a
    ''' negative value opens MessageDialog. Either way, Tag gets a property of the sender, read
    ''' through CallByName under the name StringLookup.GetString(65958). Late binding lets sender
    ''' stay an untyped Object.
    ''' </summary>
    Private Sub ShowDetailForm(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim dx As New NoteForm With {.Tag = CallByName(sender, StringLookup.GetString(65958), CallType.Get)}
            dx.Show()
        Else
            Dim dx As New MessageDialog With {.Tag = CallByName(sender, StringLookup.GetString(65958), CallType.Get)}
            dx.Show()
        End If
    End Sub

    ''' <summary>
    ''' This follows the ShowDetailForm pattern, but the non-negative branch uses CaptionForm. Its
    ''' caption comes from string 234358 and is set before Show, so the form first appears with that
    ''' title.
    ''' </summary>
    Private Sub ShowTitledForm(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles 提取两表共同行.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim dx As New CaptionForm With {.Tag = CallByName(sender, StringLookup.GetString(65958), CallType.Get)}
            dx.Text = StringLookup.GetString(234358)
            dx.Show()
        Else
            Dim dx As New MessageDialog With {.Tag = CallByName(sender, StringLookup.GetString(65958), CallType.Get)}
            dx.Show()
        End If
    End Sub

    ''' <summary>
    ''' This matches ShowTitledForm except for the caption string, 234376. Tag is also assigned
    ''' after construction rather than in an initializer, which gives the same result.
    ''' </summary>
    Private Sub ShowCaptionForm(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim dx As New CaptionForm
            dx.Tag = CallByName(sender, StringLookup.GetString(65958), CallType.Get)
            dx.Text = StringLookup.GetString(234376)
            dx.Show()
        Else
            Dim dx As New MessageDialog With {.Tag = CallByName(sender, StringLookup.GetString(65958), CallType.Get)}
            dx.Show()
        End If
    End Sub

    ''' <summary>
    ''' This opens CaptionForm with caption 234394. It is the only handler in this file that also
    ''' makes PictureBox1 visible, and it does so before Show so the picture is there when the form
    ''' opens.
    ''' </summary>
    Private Sub ShowVisibleForm(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles 按共同列合并两表.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim dx As New CaptionForm
            dx.Tag = CallByName(sender, StringLookup.GetString(65958), CallType.Get)
            dx.Text = StringLookup.GetString(234394)
            dx.PictureBox1.Visible = True
            dx.Show()
        Else
            Dim dx As New MessageDialog With {.Tag = CallByName(sender, StringLookup.GetString(65958), CallType.Get)}
            dx.Show()
        End If
    End Sub

    ''' <summary>
    ''' ReportForm opens without any workbook check, unlike ShowBrowseForm and ShowWorkbookPanel.
    ''' </summary>
    Private Sub ShowReportOrMessage(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles 隔行列求和.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim dx As New ReportForm With {.Tag = CallByName(sender, StringLookup.GetString(65958), CallType.Get)}
            dx.Show()
        Else
            Dim dx As New MessageDialog
            dx.Tag = CallByName(sender, StringLookup.GetString(65958), CallType.Get)
            dx.Show()
        End If
    End Sub

    Private Sub ShowBrowseForm(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        ' The workbook count is tested only inside this branch. A negative state opens
        ' MessageDialog even when no workbook is open.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' These forms need an open workbook. With none, only the message is shown.
            If Globals.ExcelApplication.Workbooks.Count <> 0 Then
                Dim dx As New BrowseForm
                dx.Tag = CallByName(sender, StringLookup.GetString(65958), CallType.Get)
                dx.Show()
            Else
                ' MsgBox is modal, so the handler waits here until it is closed, and no form is
                ' created on this path.
                MsgBox(StringLookup.GetString(245714), MsgBoxStyle.Critical, StringLookup.GetString(1158))
            End If
        Else
            Dim dx As New MessageDialog With {.Tag = CallByName(sender, StringLookup.GetString(65958), CallType.Get)}
            dx.Show()
        End If
    End Sub

    ''' <summary>
    ''' This is the ShowBrowseForm pattern with WorkbookForm in place of BrowseForm, including the
    ''' same message when no workbook is open.
    ''' </summary>
    Private Sub ShowWorkbookPanel(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles ButtonNine.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            If Globals.ExcelApplication.Workbooks.Count <> 0 Then
                Dim dx As New WorkbookForm
                dx.Tag = CallByName(sender, StringLookup.GetString(65958), CallType.Get)
                dx.Show()
            Else
                MsgBox(StringLookup.GetString(245714), MsgBoxStyle.Critical, StringLookup.GetString(1158))
            End If
        Else
            Dim dx As New MessageDialog
            dx.Tag = CallByName(sender, StringLookup.GetString(65958), CallType.Get)
            dx.Show()
        End If
    End Sub

    Private Sub ShowSettingsDialog(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' An empty registration code shows ZCTIP as a modal dialog instead of AboutForm.
            If Globals.RegistrationCode <> "" Then
                Dim dx As New AboutForm
                dx.Tag = CallByName(sender, StringLookup.GetString(65958), CallType.Get)
                dx.Show()
            Else
                Dim dlg As New ZCTIP
                ' ShowDialog is modal and returns only after ZCTIP closes, while AboutForm opens
                ' modeless. ZCTIP is the only form in this file that gets no Tag.
                dlg.ShowDialog()
            End If
        Else
            Dim dx As New MessageDialog With {.Tag = CallByName(sender, StringLookup.GetString(65958), CallType.Get)}
            dx.Show()
        End If
    End Sub
End Class
