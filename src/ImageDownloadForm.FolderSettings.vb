' Restores and saves a folder path shown in UrlTextBox. Loading reads a setting under the resource
' key 126366, and browsing writes the same key, so a chosen folder reappears the next time the
' form opens. The other buttons close the form or pass it to the shared settings saver.
Partial Public Class ImageDownloadForm
    Inherits Form

    ''' <summary>
    ''' Passing True disables all three groups and Button3 and shows the progress bar; the default
    ''' False reverses all of this.
    ''' </summary>
    Private Sub SetControlsEnabled(Optional ByVal dir As Boolean = False)
        Grp1.Enabled = Not dir
        Grp2.Enabled = Not dir
        Grp3.Enabled = Not dir
        ProgressBar1.Visible = dir
        Button3.Enabled = Not dir
    End Sub

    Private Sub LoadSavedFolder(sender As Object, e As EventArgs) Handles Me.Load
        Dim s As String
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
        s = CStr(ExcelTools.ExcelHelper.ReadSetting(ResourceLoader.StringResources.GetString(126366)))
        If s <> "" Then
            UrlTextBox.Text = s
        End If
    End Sub

    Private Sub ResetForm(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub SaveFormState(sender As Object, e As EventArgs) Handles Button2.Click
        ExcelTools.ExcelHelper.SaveSettings(Me)
    End Sub

    Private Sub BrowseFolder_Click(sender As Object, e As EventArgs) Handles ActionButton.Click
        Try
            Dim s As String = ""
            Dim bf1 As New FolderBrowserDialog
            bf1.Description = ResourceLoader.StringResources.GetString(126390)
            bf1.ShowNewFolderButton = True
            If bf1.ShowDialog = Windows.Forms.DialogResult.OK Then
                s = bf1.SelectedPath
            End If
            If s <> "" Then
                UrlTextBox.Text = s
            End If
            ' This runs after both branches, so a cancelled dialog stores the empty s.
            ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(126366), s)
        Catch ex As Exception
            If Err.Number <> 0 Then
                ExcelTools.ExcelHelper.MsgErr()
            End If
        End Try
    End Sub
End Class
