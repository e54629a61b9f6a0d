' Out of the build: the handlers of ExcelToolboxRibbon.GroupHiding.vb whose targets stand in no file under any name yet
' (README names each with what it waits for). They come back into ExcelToolboxRibbon.GroupHiding.vb once they compile.
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon

    ''' <summary>
    ''' Every handler in this file follows one pattern. A non-negative GetKeyState(17) opens the
    ''' tool form, and a negative one opens MessageDialog. Both forms copy the clicked control's
    ''' Tag, which is read late-bound from the Object sender.
    ''' </summary>
    Private Sub HBAT_Click(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' ItemPanel is handed to Globals.ThisAddIn.AddForm instead of being shown here, and on
            ' the other branch the MessageDialog takes the same route.
            Dim CreatHB As New ItemPanel With {.Tag = a.Tag}
            Globals.ThisAddIn.AddForm(CreatHB)
        Else
            Dim CreatH As New MessageDialog With {.Tag = a.Tag}
            Globals.ThisAddIn.AddForm(CreatH)
        End If
    End Sub

    ''' <summary>
    ''' Same as HBAT_Click, with PTMail as the tool form.
    ''' </summary>
    Private Sub AddMailFormForTag(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim FM As New PTMail With {.Tag = a.Tag}
            Globals.ThisAddIn.AddForm(FM)
        Else
            Dim CreatH As New MessageDialog With {.Tag = a.Tag}
            Globals.ThisAddIn.AddForm(CreatH)
        End If
    End Sub

    ''' <summary>
    ''' Same two forms as AddMailFormForTag, but both are shown directly with Show rather than
    ''' passed to AddForm.
    ''' </summary>
    Private Sub ShowMailAndActionForms(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim FM As New PTMail With {.Tag = a.Tag}
            FM.Show()
        Else
            Dim aFM As New MessageDialog With {.Tag = a.Tag}
            aFM.Show()
        End If
    End Sub

    Private Sub ShowReportAndActionForms(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' The routes differ here: ReportForm2 is shown directly, while the MessageDialog goes
            ' through AddForm.
            Dim A1 As New ReportForm2 With {.Tag = a.Tag}
            A1.Show()
        Else
            Dim FM As New MessageDialog With {.Tag = a.Tag}
            Globals.ThisAddIn.AddForm(FM)
        End If
    End Sub

    Private Sub ShowSettingsAndActionForms(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim SF As New SettingsForm With {.Tag = a.Tag}


            SF.Show()
        Else
            ' The Nothing initializer is replaced on the next step. Like SettingsForm above, this
            ' dialog is shown directly.
            Dim ShtCZ As MessageDialog = Nothing

            ShtCZ = New MessageDialog With {.Tag = a.Tag}


            ShtCZ.Show()
        End If
    End Sub

    Private Sub ShowProgressAndActionForms(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' ProgressForm is shown directly, while its dialog goes through AddForm.
            Dim FM As New ProgressForm With {.Tag = a.Tag}
            FM.Show()
        Else
            Dim CreatH As New MessageDialog With {.Tag = a.Tag}
            Globals.ThisAddIn.AddForm(CreatH)
        End If
    End Sub

    Private Sub RefreshWorkbookPanel(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' These buttons change before the key test, so this runs on every click. A true
        ' ToggleState enables Button2 and a false one disables ZBTS; neither button is touched on
        ' the other branch.
        If ExcelTools.ExcelHelper.ToggleState Then
            Button2.Enabled = True
        Else
            ZBTS.Enabled = False
        End If
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' With no workbook open, the user gets a message and the handler returns without
            ' creating WorkbookForm.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox("请先打开工作表，再切换面板!", vbCritical, "提示")
                Return
            Else
                Dim SQLDB As New WorkbookForm With {.Tag = a.Tag}
                SQLDB.Show()
            End If
        Else
            Dim CreatH As New MessageDialog With {.Tag = a.Tag}
            Globals.ThisAddIn.AddForm(CreatH)
        End If
    End Sub

    Private Sub ShowOptionsAndActionForms(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)

        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' OptionsForm and its dialog both go through AddForm.
            Dim JL As New OptionsForm With {.Tag = a.Tag}
            Globals.ThisAddIn.AddForm(JL)
        Else
            Dim aFM As New MessageDialog With {.Tag = a.Tag}
            Globals.ThisAddIn.AddForm(aFM)
        End If

    End Sub

    Private Sub ShowSearchAndActionForms(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim DX = New SearchForm With {.Tag = a.Tag}
            DX.Show()
        Else
            ' This dialog's Tag is taken from the sender's Label, not from its Tag as in the other
            ' handlers here.
            Dim Y9 = New MessageDialog With {.Tag = a.Label}
            Y9.Show()
        End If
    End Sub

    Private Sub AddTaskPanelForTag(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' TaskPanel and its dialog are both passed to AddForm.
            Dim SRKD As TaskPanel
            SRKD = New TaskPanel With {.Tag = a.Tag}
            Globals.ThisAddIn.AddForm(SRKD)
        Else
            Dim OK As MessageDialog = Nothing
            OK = New MessageDialog With {.Tag = a.Tag}
            Globals.ThisAddIn.AddForm(OK)
        End If
    End Sub

    Private Sub AddListPanelForTag(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' ListPanel goes to AddForm, but its dialog is shown directly.
            Dim DX As New ListPanel With {.Tag = a.Tag}

            Globals.ThisAddIn.AddForm(DX)
        Else
            Dim CS As New MessageDialog With {.Tag = a.Tag}


            CS.Show()
        End If
    End Sub

    Private Sub ShowInputFormAndActionForm(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' InputForm and its dialog are both shown directly.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim MyInputBox As InputForm = Nothing
            MyInputBox = New InputForm With {.Tag = a.Tag}
            MyInputBox.Show()
        Else
            Dim Rc As MessageDialog = Nothing
            Rc = New MessageDialog With {.Tag = a.Tag}
            Rc.Show()
        End If
    End Sub

    Private Sub TOPVIEW_Click(ByVal a As Object, ByVal b As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' ExportForm is shown directly, while its dialog goes to AddForm.
            Dim FM As New ExportForm With {.Tag = a.Tag}


            FM.Show()
        Else
            Dim BT As New MessageDialog With {.Tag = a.Tag}
            Globals.ThisAddIn.AddForm(BT)
        End If

    End Sub
End Class
