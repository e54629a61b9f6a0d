' Out of the build: RegistrationForm's handlers whose routines stand in no file under any name
' (HandleFormLoad, button5_con, Button3_click, RunSetup, ExcelHelper.RefreshForm, and the TabControl1 and
' TextBox13 they read). They are the registration itself, which stays in force: none is written here.
Partial Class RegistrationForm
    ''' <summary>
    ''' Defaults to False, so the combo box and submit paths are active until something sets it.
    ''' </summary>
    Private _initialized As Boolean

    Private Sub OnFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs)
        HandleFormLoad()
    End Sub

    Private Sub OnRegisterButtonClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        button5_con()
    End Sub

    Private Sub OnApplyClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Button3_click()
    End Sub

    Private Sub OnOptionsChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Changing the combo box reruns the same routine as Button3, but only while _initialized
        ' is False.
        If Not _initialized Then
            Button3_click()
        End If
    End Sub

    ''' <summary>
    ''' This has no Handles clause, so it runs only if attached with AddHandler.
    ''' </summary>
    Private Sub OnSubmitClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Once _initialized is True this handler does nothing, so no tab's action runs.
            If _initialized = True Then
                Exit Sub
            End If
            ' Only tab indices 0, 1 and 2 have an action; any other index falls through and does
            ' nothing.
            Select Case TabControl1.SelectedIndex
                Case 0
                    ' Concatenating with "" turns a Nothing result into an empty string, so the
                    ' text box never receives Nothing.
                    TextBox13.Text = ExcelTools.ExcelHelper.GetMachineCode() & ""
                Case 1
                    button5_con()
                Case 2
                    Button3_click()
            End Select
        Catch ex As Exception
            ' Any exception from the branches above leads to RunSetup instead of reaching the
            ' caller.
            RunSetup()
        End Try
    End Sub

    Private Sub OnShowOptions(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The caption is cleared before the form is passed to RefreshForm.
        Me.Text = ""
        ExcelTools.ExcelHelper.RefreshForm(Me)
    End Sub
End Class
