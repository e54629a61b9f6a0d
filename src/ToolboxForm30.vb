Partial Public Class ToolboxForm30
    ''' <summary>
    ''' Frame1 is usable only while this box is checked, and the box's caption is cleared when it is
    ''' unchecked; an indeterminate state matches neither test and leaves both unchanged.
    ''' </summary>
    Private Sub SelectAllCheck_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SelectAllCheck.CheckedChanged
        If SelectAllCheck.CheckState = System.Windows.Forms.CheckState.Checked Then
            Frame1.Enabled = True
            SelectAllCheck.Text = "设置"
        End If
        If SelectAllCheck.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            Frame1.Enabled = False
            SelectAllCheck.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' ReplaceCheck and ProtectCheck are usable only while SummaryCheck is checked; disabling them
    ''' does not clear their own check states.
    ''' </summary>
    Private Sub SummaryCheck_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SummaryCheck.CheckedChanged
        If SummaryCheck.CheckState = System.Windows.Forms.CheckState.Checked Then
            ReplaceCheck.Enabled = True
            ProtectCheck.Enabled = True
        ElseIf SummaryCheck.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ReplaceCheck.Enabled = False
            ProtectCheck.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Closes the form without reading any of its settings.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub
End Class
