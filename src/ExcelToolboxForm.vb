Imports ExcelTools

Partial Public Class ExcelToolboxForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the _isClosing flag as soon as closing begins; nothing else in this class reads or
    ''' clears it.
    ''' </summary>
    Private Sub HandleFormClosing(sender As Object, e As FormClosingEventArgs)
        _isClosing = True
    End Sub

    ''' <summary>
    ''' Puts the CG controls into a running or idle state. True disables the frames, group box,
    ''' check box and QdButton and shows the progress bar. A call with no argument uses the default
    ''' False, which re-enables them all and hides the bar.
    ''' </summary>
    Private Sub SetRunningState(Optional h As Boolean = False)
        CG_Frame1.Enabled = Not h
        GetCGFrame2(Me).Enabled = Not h
        Frame3.Enabled = Not h
        GetFrame4(Me).Enabled = Not h
        GroupBox1.Enabled = Not h
        GetCheckBox1(Me).Enabled = Not h
        CG_ProgressBar1.Visible = h
        QdButton.Enabled = Not h
    End Sub

    ''' <summary>
    ''' Does the same for the KZ controls: it disables the three KZ frames and the KZ button and
    ''' shows KZ_ProgressBar1 while h is True.
    ''' </summary>
    Private Sub SetKzRunningState(Optional h As Boolean = False)
        GetKZFrame1(Me).Enabled = Not h
        GetKZFrame2(Me).Enabled = Not h
        GetKZFrame3(Me).Enabled = Not h
        KZ_ProgressBar1.Visible = h
        GetKZQD(Me).Enabled = Not h
    End Sub

    Private Sub ShowNotice(sender As Object, e As EventArgs)
        ' Change handlers check this flag and skip writing settings while it is True, so restoring
        ' saved values does not immediately write them back.
        If Not _isPaused Then
            ' Saves the tab index to cell D6; ProcessComboData reads it back on the next load.
            WriteSetting("配置表!D6", CStr(GetTabControl1(Me).SelectedIndex))
        End If
    End Sub

    Private Sub ReleaseResources(sender As Object, e As FormClosedEventArgs)
        ' These fields are Shared on ExcelHelper, so they would otherwise keep their values after
        ' this form closes.
        ExcelHelper.Entries = Nothing
        ExcelHelper.Keywords = Nothing
        ExcelHelper.State = Nothing
    End Sub

    ''' <summary>
    ''' Only closes this form. ShowSecondaryForm has the same body.
    ''' </summary>
    Private Sub ShowPrimaryForm(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub UpdateCountValues(sender As Object, e As EventArgs)
        ' Option 0 fixes the second count at 1.
        If GetCGCombo1(Me).SelectedIndex = 0 Then
            SecondNumeric.Value = 1
        End If
        ' The two index checks are independent, so any index other than 0 or 1 leaves both counts
        ' unchanged.
        If GetCGCombo1(Me).SelectedIndex = 1 Then
            ' Option 1 sets the second count one above the first, so 3 gives 4.
            GetCGN2(Me).Value = FirstNumeric.Value + 1
        End If
    End Sub

    Private Sub ShowInfoMessage(sender As Object, e As EventArgs)
        MsgBox(ResourceStrings.StringTable.GetString(159496), MsgBoxStyle.Information, "8项设置详细说明！")
    End Sub

    ''' <summary>
    ''' Both branches set Label2, Label5 and the Check5 text, and they differ only in whether Check4
    ''' is visible. If neither option is checked, the controls keep their current text and
    ''' visibility.
    ''' </summary>
    Private Sub UpdateCheckStates(sender As Object, e As EventArgs)
        If GetOption3(Me).Checked Then
            Label2.Text = ResourceStrings.StringTable.GetString(159866)
            Label5.Text = CStr(GetResourceObject(6914))
            Check4.Visible = True
            Check5.Text = ResourceStrings.StringTable.GetString(157098)
        End If
        If Option4.Checked Then
            Label2.Text = CStr(GetResourceObject(159910))
            Label5.Text = ResourceStrings.StringTable.GetString(30720)
            Check4.Visible = False
            GetCheck5(Me).Text = CStr(GetResourceObject(159954))
        End If
    End Sub

    ''' <summary>
    ''' Passes this form to ExcelHelper.SetupForm, which does all the load-time setup.
    ''' </summary>
    Private Sub InitializeForm(sender As Object, e As EventArgs)
        ExcelHelper.SetupForm(Me)
    End Sub

    Private Sub ShowLinkInfo(sender As Object, e As LinkLabelLinkClickedEventArgs)
        MsgBox(ResourceStrings.StringTable.GetString(159358), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
    End Sub

    Private Sub ShowLinkMessage(sender As Object, e As LinkLabelLinkClickedEventArgs)
        MsgBox(ResourceStrings.StringTable.GetString(160004), MsgBoxStyle.OkOnly)
    End Sub

    ''' <summary>
    ''' While CG option 1 is checked, group box 6 and the second control stay disabled. Any other
    ''' state enables both of them again.
    ''' </summary>
    Private Sub UpdateVisibility(sender As Object, e As EventArgs)
        If GetCGOption1(Me).Checked Then
            GetGroupBox6(Me).Enabled = False
            GetCGWjjsm(Me).Enabled = False
        Else
            GroupBox6.Enabled = True
            CgLinkLabel.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The Czml check box is enabled only while CgCheckBox is checked.
    ''' </summary>
    Private Sub ApplyOptionVisibility(sender As Object, e As EventArgs)
        If CgCheckBox.Checked Then
            CzmlCheckBox.Enabled = True
        Else
            GetCGCzml(Me).Enabled = False
        End If
    End Sub

    Private Sub ShowHelpInfo(sender As Object, e As LinkLabelLinkClickedEventArgs)
        MsgBox(ResourceStrings.StringTable.GetString(160264), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
    End Sub

    ''' <summary>
    ''' Unchecks the CQCGS box each time this handler fires.
    ''' </summary>
    Private Sub ResetFrame3(sender As Object, e As EventArgs)
        GetCQCGS(Me).Checked = False
    End Sub

    Private Sub HideCheck3(sender As Object, e As EventArgs)
        Check3.Checked = False
    End Sub

    Private Sub ShowSecondaryForm(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub UpdateKzCzml(sender As Object, e As EventArgs)
        ' Exits while saved settings are being restored, so loading does not force option 2 on or
        ' change the Czml box.
        If _isPaused Then Exit Sub
        If GetKZCWJJ(Me).Checked Then
            ' Checking this box also forces KZ option 2 on.
            GetKZOption2(Me).Checked = True
            KzCheckBoxCzml.Enabled = True
        Else
            GetKZCzml(Me).Enabled = False
        End If
    End Sub

    Private Sub ShowKzError(sender As Object, e As EventArgs)
        ' Skipped during loading so restoring D5 does not rewrite it.
        If _isPaused Then Exit Sub
        ' Stores the numeric value as text, so a value of 3 is written to D5 as "3".
        WriteSetting("配置表!D5", CStr(NumberOne.Value))
    End Sub

End Class
