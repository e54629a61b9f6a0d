' Shows or hides three labels and the two DDbth controls together, following Check1's check state.
Partial Public Class ExcelToolboxForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The signature fits an event handler, but neither argument is read.
    ''' </summary>
    Private Sub UpdateControlStates2(sender As Object, e As EventArgs)
        ' An Indeterminate state matches neither test, so the controls keep their current
        ' visibility.
        If Check1.CheckState = CheckState.Unchecked Then
            Label1.Visible = False
            Label2.Visible = False
            Label3.Visible = False
            DDbth1.Visible = False
            DDbth2.Visible = False
        End If
        If Check1.CheckState = CheckState.Checked Then
            Label1.Visible = True
            Label2.Visible = True
            Label3.Visible = True
            DDbth1.Visible = True
            DDbth2.Visible = True
        End If
    End Sub

End Class
