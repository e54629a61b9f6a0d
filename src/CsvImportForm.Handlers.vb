' Event handlers for a form with CSV and TXT panels. The load handler restores the last selected
' tab and the TXTcomFGF choice from settings keyed by resource strings 22912 and 22942. The change
' handlers write those values back, but only while _loadedMarker is False. Radio buttons switch
' related options on and off, and the two Set helpers lock a panel's controls and show its
' progress bar while a job runs.
Partial Public Class CsvImportForm
    Inherits Form

    Private Sub MarkFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        _hasLoaded = True
    End Sub

    ''' <summary>
    ''' Passing True disables both groups and the start button and shows the progress bar. Calling
    ''' with no argument undoes this.
    ''' </summary>
    Private Sub SetCsvControlsEnabled(Optional ByVal isRunning As Boolean = False)
        CSV_GRP1.Enabled = Not isRunning
        CSV_GRP2.Enabled = Not isRunning
        CSV_ProgressBar1.Visible = isRunning
        CSV_Button1.Enabled = Not isRunning
    End Sub

    Private Sub SetTxtControlsEnabled(Optional ByVal isRunning As Boolean = False)
        TXT_GRP1.Enabled = Not isRunning
        TXT_GRP2.Enabled = Not isRunning
        TXT_ProgressBar1.Visible = isRunning
        TXT_Button1.Enabled = Not isRunning
    End Sub

    Private Sub OnTabSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The tab index is saved only while _loadedMarker is False. OnFormLoad clears the flag
        ' only after it restores the tab.
        If _loadedMarker = False Then
            ExcelTools.ExcelHelper.WriteSetting(GetResourceText(22912), CStr(TabControl1.SelectedIndex))
        End If
    End Sub

    Private Sub OnFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)

            ' An empty stored value selects the first item. Any other value is set as the combo
            ' text.
            If ExcelTools.ExcelHelper.ReadSetting(ResourceLoader.StringResources.GetString(22942)) = "" Then
                TXTcomFGF.SelectedIndex = 0
            Else
                Me.TXTcomFGF.Text = CStr(ExcelTools.ExcelHelper.ReadSetting(GetResourceText(22942)))
            End If
            ' Val turns an empty or non-numeric setting into 0. For example, "" selects tab 0 and
            ' "2" selects tab 2.
            Me.TabControl1.SelectedIndex = CInt(Val(CStr(ExcelTools.ExcelHelper.ReadSetting(GetResourceText(22912)))))
            Me.TXTcom1.SelectedIndex = 0
            CSVcom1.SelectedIndex = 0
            _loadedMarker = False

        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub OnFormActivated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.Refresh()
    End Sub

    Private Sub OnFormDeactivated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Me.Refresh()
    End Sub

    Private Sub OnPanelRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles CSV_Button2.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub OnPanelReset(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_Button2.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub OnRadioFilesChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Radiofiles.CheckedChanged
        ' While Radiofiles is checked, Czml is disabled.
        If Radiofiles.Checked Then
            Czml.Enabled = False
        Else
            Czml.Enabled = True
        End If
    End Sub

    Private Sub OnZmlOptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CSV_R1.CheckedChanged
        If CSV_R1.Checked Then
            CSV_ZML.Enabled = False
        Else
            CSV_ZML.Enabled = True
        End If
    End Sub

    Private Sub OnTxtOptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTcomFGF.SelectedIndexChanged
        If _loadedMarker = False Then
            ' Any change of selection also forces TXTr2 on before the new text is saved.
            TXTr2.Checked = True
            ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(22942), TXTcomFGF.Text)
        End If
    End Sub
End Class
