' Out of the build: the handlers of ExcelToolboxRibbon.FillMergedCellValues.vb whose targets stand in no file under any name yet
' (README names each with what it waits for). They come back into ExcelToolboxRibbon.FillMergedCellValues.vb once they compile.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon

    ''' <summary>
    ''' Clicking 自动填充小计公式 runs this. A non-negative GetKeyState(17) opens ResultForm, and a negative
    ''' one opens MessageDialog instead. Either form's Tag gets the sender property whose name
    ''' StringLookup.GetString(46414) returns. That property is read late-bound through CallByName,
    ''' so a sender without it raises an exception before any window appears.
    ''' </summary>
    Private Sub ShowRibbonForm(b As Object, e As RibbonControlEventArgs) Handles 自动填充小计公式.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim aa As New ResultForm With {.Tag = CallByName(b, StringLookup.GetString(46414), CallType.Get)}
            aa.Show()
        Else
            ' The notice form receives the same Tag value the tool form would have received.
            Dim s As New MessageDialog With {.Tag = CallByName(b, StringLookup.GetString(46414), CallType.Get)}
            s.Show()
        End If
    End Sub

    ''' <summary>
    ''' This uses the same branch as ShowRibbonForm, but the tool side opens TitledForm.
    ''' OpenMainDialog, OpenTitledForm and OpenFrameForm all build a TitledForm. They differ only in
    ''' the caption resource and, for OpenFrameForm, the extra step on Frame2.
    ''' </summary>
    Private Sub OpenMainDialog(b As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim aa As New TitledForm With {.Tag = CallByName(b, StringLookup.GetString(46414), CallType.Get)}
            ' The caption is set before Show, so the window first appears with the text from
            ' GetString(203598).
            aa.Text = StringLookup.GetString(203598)
            aa.Show()
        Else
            Dim s As New MessageDialog
            s.Tag = CallByName(b, StringLookup.GetString(46414), CallType.Get)
            s.Show()
        End If
    End Sub

    Private Sub OpenTitledForm(b As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim aa As New TitledForm With {.Tag = CallByName(b, StringLookup.GetString(46414), CallType.Get)}
            ' Only this caption resource, 203616, sets this handler's window apart from
            ' OpenMainDialog's.
            aa.Text = StringLookup.GetString(203616)
            aa.Show()
        Else
            Dim s As New MessageDialog
            s.Tag = CallByName(b, StringLookup.GetString(46414), CallType.Get)
            s.Show()
        End If
    End Sub

    Private Sub OpenFrameForm(b As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim aa As New TitledForm With {.Tag = CallByName(b, StringLookup.GetString(46414), CallType.Get)}
            aa.Text = StringLookup.GetString(203634)
            ' LBxh gets the form's Frame2 and True before Show, so its work on the frame is done
            ' before the window is visible.
            LBxh(aa.Frame2, True)
            aa.Show()
        Else
            Dim s As New MessageDialog
            s.Tag = CallByName(b, StringLookup.GetString(46414), CallType.Get)
            s.Show()
        End If
    End Sub

    Private Sub OpenSecondaryForm(b As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' Tag is assigned after construction rather than in an initializer; either way it is
            ' set before Show.
            Dim aa As New ListForm
            aa.Tag = CallByName(b, StringLookup.GetString(46414), CallType.Get)
            aa.Show()
        Else
            Dim s As New MessageDialog
            s.Tag = CallByName(b, StringLookup.GetString(46414), CallType.Get)
            s.Show()
        End If
    End Sub

    Private Sub OpenDetailForm(b As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim aa As New DetailForm
            aa.Tag = CallByName(b, StringLookup.GetString(46414), CallType.Get)
            aa.Show()
        Else
            Dim s As New MessageDialog
            s.Tag = CallByName(b, StringLookup.GetString(46414), CallType.Get)
            s.Show()
        End If
    End Sub

    Private Sub OpenWarningForm(b As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' If no workbook is open, a message is shown instead of the form.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count <> 0 Then
                Dim aa As New WarningForm With {.Tag = CallByName(b, StringLookup.GetString(46414), CallType.Get)}
                aa.Show()
            Else
                ' The message box is modal and the handler ends after it, so no form is left open
                ' behind it. Its text and title come from resources 214382 and 652.
                MsgBox(StringLookup.GetString(214382), MsgBoxStyle.Critical, StringLookup.GetString(652))
            End If
        Else
            Dim s As New MessageDialog
            s.Tag = CallByName(b, StringLookup.GetString(46414), CallType.Get)
            s.Show()
        End If
    End Sub

    ''' <summary>
    ''' This follows the same flow as OpenWarningForm, including the open-workbook check, with
    ''' InfoForm as the tool window.
    ''' </summary>
    Private Sub OpenInfoForm(b As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count <> 0 Then
                Dim aa As New InfoForm With {.Tag = CallByName(b, StringLookup.GetString(46414), CallType.Get)}
                aa.Show()
            Else
                MsgBox(StringLookup.GetString(214382), MsgBoxStyle.Critical, StringLookup.GetString(652))
            End If
        Else
            Dim s As New MessageDialog
            s.Tag = CallByName(b, StringLookup.GetString(46414), CallType.Get)
            s.Show()
        End If
    End Sub

    Private Sub OpenSettingsForm(b As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' If there is no account name, the account window opens modally, and the settings
            ' form is not shown on this click.
            If ExcelTools.ExcelHelper.RegisteredUser <> "" Then
                Dim aa As New ToolboxForm24
                aa.Tag = CallByName(b, StringLookup.GetString(46414), CallType.Get)
                aa.Show()
            Else
                Dim f As New AccountForm
                ' ShowDialog blocks until AccountForm closes, and then the handler ends.
                ' ToolboxForm24 does not open on this click even if a name was entered, because
                ' RegisteredUser is only read again on the next click.
                f.ShowDialog()
            End If
        Else
            Dim s As New MessageDialog With {.Tag = CallByName(b, StringLookup.GetString(46414), CallType.Get)}
            s.Show()
        End If
    End Sub
End Class
