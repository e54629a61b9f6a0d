' Form event handlers that open external links through Process.Start and keep a stored path
' setting consistent with the selected radio button. When the second option cannot be honoured,
' the handlers fall back to the first option. Failures are passed to shared helpers rather than
' rethrown.
Imports ExcelTools

Partial Public Class About
    Inherits System.Windows.Forms.Form

    Private Sub OK_Button_Click_1(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub OpenWebsiteLink(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start(LinkLabel5.Text)
    End Sub

    ''' <summary>
    ''' Only a checked RadioButton2 triggers validation; otherwise valid stays True and the path is
    ''' never inspected.
    ''' </summary>
    Private Sub ApplyRadioSelection(sender As System.Object, e As System.EventArgs)
        Dim folder As String = CStr(ReadSetting(""))
        Dim valid As Boolean = True
        Try
            If RadioButton2.Checked Then
                ' An empty stored value is rejected before File.Exists runs, so an unset setting
                ' counts as invalid.
                If folder = "" Then
                    valid = False
                ElseIf Not System.IO.File.Exists(folder & "") Then
                    valid = False
                End If
            End If

            If valid Then
                ExcelHelper.WriteSetting("", "")
            Else
                ' Falling back selects RadioButton1, saves that choice and tells the user.
                RadioButton1.Checked = True
                WriteSetting("", "")
                MsgBox("", MsgBoxStyle.Information, "")
            End If
        Catch ex As Exception
            If Err.Number <> 0 Then
                ExcelHelper.MsgErr()
            End If
        End Try
    End Sub

    Private Sub SaveSettingsClick(sender As System.Object, e As System.EventArgs)
        WriteSetting("", "")
    End Sub

    Private Sub OpenHomepageLink(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            System.Diagnostics.Process.Start("")
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub OpenGitHubLink(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            System.Diagnostics.Process.Start("")
        Catch ex As Exception
            ' Unlike the homepage handler, a launch failure here calls RestoreExcelState instead
            ' of showing an error.
            RestoreExcelState()
        End Try
    End Sub
End Class
