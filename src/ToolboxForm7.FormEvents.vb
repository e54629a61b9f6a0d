' Loading the form reads saved settings to pick the translation engine radio, the output-position
' radio and the default languages, and fills both combo boxes from the chosen engine's language
' dictionary. SetControlsEnabled switches the input groups and button against the progress bar
' while work runs, and closing the form sets the busy field.
Partial Public Class ToolboxForm7
    Inherits System.Windows.Forms.Form

    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        _isBusy = True
    End Sub

    '正在翻译....


    Private Sub SetControlsEnabled(Optional tag As Boolean = False)
        ' Passing True disables the groups and button and shows the progress bar, while the
        ' default False restores them.
        GroupBox1.Enabled = Not tag
        GroupBox2.Enabled = Not tag
        GroupBox3.Enabled = Not tag
        ProgressBar1.Visible = tag
        Button1.Enabled = Not tag
    End Sub

    Private Sub OnFormLoad2(sender As System.Object, e As System.EventArgs)
        Dim lang As String
        Try
            ExcelTools.ExcelHelper.SetupForm(Me)
            lang = ExcelTools.ExcelHelper.ReadSetting("language")
            If lang = "简体中文" Then
                RadioGoogle.Checked = False
                RadioYouDao.Checked = True
            Else
                RadioGoogle.Checked = True
                RadioYouDao.Checked = False
            End If

            If RadioGoogle.Checked Then
                ' The combo boxes below list the keys of whichever dictionary the engine radio
                ' selected.
                _activeLanguages = _googleLanguages
            Else
                _activeLanguages = _engineNames
            End If

            lang = ExcelTools.ExcelHelper.ReadSetting("")
            If lang = "简体中文" Then
                RadioOutputRight.Checked = True
                PrimaryRadioButton.Checked = False
            Else
                RadioOutputRight.Checked = False
                PrimaryRadioButton.Checked = True
            End If

            ComboBox1.Items.AddRange(_activeLanguages.Keys.ToArray())
            ComboBox2.Items.AddRange(_activeLanguages.Keys.ToArray())
            ComboBox1.SelectedIndex = 0
            ' The extra empty entry goes after the language keys, so index 0 still selects the
            ' first key.
            ComboBox2.Items.Add("")
            ComboBox2.SelectedIndex = 0

            lang = ExcelTools.ExcelHelper.ReadSetting("language")
            If lang <> "" Then
                ' A saved value is applied only when it is a key of the active dictionary, so any
                ' other value keeps the index-0 selection.
                If _activeLanguages.Keys.Contains(lang) Then
                    ComboBox1.Text = lang
                End If
            End If

            lang = ExcelTools.ExcelHelper.ReadSetting("")
            If lang <> "" Then
                If _activeLanguages.Keys.Contains(lang) Then
                    ComboBox2.Text = lang
                End If
            End If

            _pendingFlag = False
        Catch ex As Exception
            ' Any exception skips the remaining steps, so _pendingFlag is left unchanged.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
