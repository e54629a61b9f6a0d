' Out of the build: the handlers of ExcelToolboxRibbon.TextNumberConversion.vb whose targets stand in no file under any name yet
' (README names each with what it waits for). They come back into ExcelToolboxRibbon.TextNumberConversion.vb once they compile.
Imports AppContext
Imports RangeHelper
Imports Microsoft.Office.Tools.Ribbon
Imports System.Windows.Forms
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ExcelToolboxRibbon

    ''' <summary>
    ''' Every handler in this group branches on the same GetKeyState(17) test: a value of zero or
    ''' above runs the feature, and a negative value opens a MessageDialog instead. Changing the
    ''' threshold in one handler alone would make the buttons disagree.
    ''' </summary>
    Private Sub ShowContentForm(ByVal b As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' This branch calls AddInHelper directly and opens no window here, so nothing from the
            ' sender is passed on.
            AddInHelper.ShowContent()
        Else
            Dim RA As MessageDialog = New MessageDialog
            ' Tag is assigned before Show, so the fallback window already holds the button's Tag
            ' when it appears.
            RA.Tag = b.Tag
            RA.Show()
        End If
    End Sub

    Private Sub AddContentItem(ByVal b As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' As in ShowContentForm, the enabled path goes through AddInHelper and hands over
            ' nothing from the sender.
            AddInHelper.AddContent()
        Else
            Dim RA As MessageDialog = New MessageDialog
            RA.Tag = b.Tag
            RA.Show()
        End If
    End Sub

    Private Sub RunQuickAction(ByVal b As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' The quick action also runs through AddInHelper, so nothing from the sender reaches
            ' it.
            AddInHelper.QuickAction()
        Else
            Dim RA As MessageDialog = New MessageDialog
            RA.Tag = b.Tag
            RA.Show()
        End If
    End Sub

    Private Sub AddListItem(ByVal b As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' Each click creates and shows a new modeless ListForm2, and no reference is kept.
            ' Repeated clicks therefore open further copies instead of reusing an open one.
            Dim RAr As ListForm2 = New ListForm2
            RAr.Tag = b.Tag
            RAr.Show()
        Else
            Dim RA As MessageDialog = New MessageDialog
            RA.Tag = b.Tag
            RA.Show()
        End If
    End Sub

    Private Sub AddOptionsItem(ByVal b As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' OptionsForm receives the same Tag value that the fallback dialog would have
            ' received.
            Dim O As New OptionsForm
            O.Tag = b.Tag
            O.Show()
        Else
            Dim RA As MessageDialog = New MessageDialog
            RA.Tag = b.Tag
            RA.Show()
        End If
    End Sub

    ''' <summary>
    ''' The label texts set below are literal strings written as they stand, not looked up from
    ''' resources.
    ''' </summary>
    Private Sub ConfigurePreviewButton(ByVal b As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' The toggle label is set to match its checked state before the preview window
            ' opens.
            If ToggleOption2.Checked Then
                ToggleOption2.Label = "ToggleLabelChecked"
            Else
                ToggleOption2.Label = "ToggleLabelUnchecked"
            End If
            ' PreviewForm opens after the label update, whichever state the toggle is in.
            Dim P As New PreviewForm
            P.Tag = b.Tag
            P.Show()
        Else
            Dim RA As MessageDialog = New MessageDialog
            RA.Tag = b.Tag
            RA.Show()
        End If
    End Sub

    Private Sub ExportData(ByVal b As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' ExportForm is modeless, so the handler returns as soon as the window is shown.
            Dim Har As New ExportForm
            Har.Tag = b.Tag
            Har.Show()
        Else
            Dim RA As MessageDialog = New MessageDialog
            RA.Tag = b.Tag
            RA.Show()
        End If
    End Sub

    Private Sub ShowReport(ByVal b As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' ReportForm2 follows the same pattern: a new instance and the sender's Tag on each
            ' click.
            Dim xlxlx As ReportForm2 = New ReportForm2
            xlxlx.Tag = b.Tag
            xlxlx.Show()
        Else
            Dim RA As MessageDialog = New MessageDialog
            RA.Tag = b.Tag
            RA.Show()
        End If
    End Sub

    Private Sub ShowFormatForm(ByVal b As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' Without a registration code, the modal ZCTIP prompt is shown instead, and the
            ' format window does not open.
            If ExcelTools.ExcelHelper.RegistrationCode = "" Then
                ' ShowDialog is modal, so the handler waits here until ZCTIP closes, and no other
                ' window opens afterwards.
                Dim NOPD As New ZCTIP : NOPD.ShowDialog()
            ElseIf ExcelTools.ExcelHelper.RegistrationCode <> "" Then
                ' FormatForm opens only when a registration code is present. It is modeless and
                ' carries the Tag.
                Dim NOPD As FormatForm = New FormatForm
                NOPD.Tag = b.Tag
                NOPD.Show()
            End If
        Else
            Dim RA As MessageDialog = New MessageDialog
            RA.Tag = b.Tag
            RA.Show()
        End If
    End Sub

    Private Sub ShowHelp(ByVal b As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' This is the same registration gate as in ShowFormatForm: with no code, the modal
            ' ZCTIP prompt appears instead of the help window.
            If ExcelTools.ExcelHelper.RegistrationCode = "" Then
                Dim O As New ZCTIP : O.ShowDialog()
            ElseIf ExcelTools.ExcelHelper.RegistrationCode <> "" Then
                ' HelpForm gets the sender's Tag, just as the other tool windows do.
                Dim O As New HelpForm
                O.Tag = b.Tag
                O.Show()
            End If
        Else
            Dim RA As MessageDialog = New MessageDialog
            RA.Tag = b.Tag
            RA.Show()
        End If
    End Sub

    Private Sub ShowAbout(ByVal b As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' The About window is gated by the registration code in the same way.
            If ExcelTools.ExcelHelper.RegistrationCode = "" Then
                Dim O As New ZCTIP : O.ShowDialog()
            ElseIf ExcelTools.ExcelHelper.RegistrationCode <> "" Then
                Dim VBAMan As New AboutForm
                VBAMan.Tag = b.Tag
                VBAMan.Show()
            End If
        Else
            ' The fallback path ignores the registration code, so a negative check always leads to
            ' MessageDialog.
            Dim RA As MessageDialog = New MessageDialog
            RA.Tag = b.Tag
            RA.Show()
        End If
    End Sub
End Class
