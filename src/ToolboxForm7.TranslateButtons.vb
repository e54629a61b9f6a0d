' Event handlers for a form's language and engine controls. The translate handler swaps both combo
' boxes' item lists to the key set of the selected engine's dictionary and keeps the prior
' selections where possible. The source-link handler swaps the two combo boxes' texts. The
' translate and confirm handlers persist their radio choices as settings. Every handler except the
' about-link one returns early while `_pendingFlag` is truthy, and any exception goes to `MsgErr`.
Partial Public Class ToolboxForm7
    Inherits System.Windows.Forms.Form

    Private Sub OnTranslateClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If CBool(_pendingFlag) Then Exit Sub
            ' Texts are captured before `Items.Clear` so they can be restored if the new key set
            ' still contains them.
            Dim sheetname, Comboname As String
            Comboname = ComboBox1.Text
            sheetname = ComboBox2.Text
            ' If neither radio is checked, `_activeLanguages` keeps its previous dictionary.
            If RadioGoogle.Checked Then
                _activeLanguages = _googleLanguages
            End If
            If RadioYouDao.Checked Then
                _activeLanguages = _engineNames
            End If
            ComboBox1.Items.Clear()
            ComboBox1.Items.AddRange(_activeLanguages.Keys.ToArray)
            ComboBox2.Items.Clear()
            ComboBox2.Items.AddRange(_activeLanguages.Keys.ToArray)
            ' A name missing from the new keys falls back to index 0; with an empty dictionary
            ' that assignment throws and reaches the `Catch`.
            If ComboBox1.Items.Contains(Comboname) Then
                ComboBox1.Text = Comboname
            Else
                ComboBox1.SelectedIndex = 0
            End If
            If ComboBox2.Items.Contains(sheetname) Then
                ComboBox2.Text = sheetname
            Else
                ComboBox2.SelectedIndex = 0
            End If
            ' Writes an empty value when `RadioGoogle` is checked, otherwise string 3142; `IIf`
            ' evaluates both branches either way.
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(3120), CStr(IIf(RadioGoogle.Checked, "", ResourceStrings.StringTable.GetString(3142))))
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub OnSourceLinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            If CBool(_pendingFlag) Then Exit Sub
            Dim MuLuName As String
            ' The texts are swapped through `MuLuName` only when `ComboBox1` differs from string
            ' 52; otherwise an information message is shown.
            If ComboBox1.Text = ResourceStrings.StringTable.GetString(52) Then
                MsgBox(ResourceStrings.StringTable.GetString(6206), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
            Else
                MuLuName = ComboBox2.Text
                ComboBox2.Text = ComboBox1.Text
                ComboBox1.Text = MuLuName
            End If
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub OnConfirmClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If CBool(_pendingFlag) Then Exit Sub
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(3148), CStr(IIf(PrimaryRadioButton.Checked, "", ResourceStrings.StringTable.GetString(3142))))
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub OnAboutLinkClicked2(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' This handler has no pending-flag guard.
        MsgBox(ResourceStrings.StringTable.GetString(6248), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
    End Sub

    ''' <summary>
    ''' Runs once before the type is first used, so the string table is ready before any handler
    ''' calls `GetString`.
    ''' </summary>
    Shared Sub New()
        ResourceStrings.StringTable.Initialize()
        EmbeddedResources.ResourceLoader.EnsureInitialized()
    End Sub
End Class
