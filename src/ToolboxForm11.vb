' Partial Windows Forms class holding the control fields of a toolbox form plus two event
' handlers. The load handler passes the form and ControlBinder.SkipCommand to
' ControlBinder.Invoke. The option handler keeps GroupBox2's enabled state in step with the Group1
' option buttons. Because the fields are declared WithEvents, handlers can be attached to them
' through Handles clauses.
Partial Public Class ToolboxForm11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' OnGroup1OptionChanged enables or disables this group as a whole, and disabling a GroupBox
    ''' also greys out the controls placed inside it.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents FY_Help As System.Windows.Forms.Button
    Public WithEvents PrintButton As System.Windows.Forms.Button
    Public WithEvents HeaderFooterButton As System.Windows.Forms.Button
    Public WithEvents FY_EXIT As System.Windows.Forms.Button
    Friend WithEvents FY_SL As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents FY_QHL As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents FY_JZH As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents FY_copy As System.Windows.Forms.CheckBox
    Public WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents FY_N1 As System.Windows.Forms.NumericUpDown
    Public WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents FY_N2 As System.Windows.Forms.NumericUpDown

    Private Sub OnFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The form and the SkipCommand value are passed straight through, so any setup done at
        ' load happens inside ControlBinder.Invoke.
        ControlBinder.Invoke(Me, ControlBinder.SkipCommand)
    End Sub

    Private Sub OnGroup1OptionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' VB's Or evaluates both Checked properties without short-circuiting. If either option 2
        ' or option 3 is checked (for example, option 3 alone), GroupBox2 is disabled.
        If (Me.Group1Option2.Checked = True Or Me.Group1Option3.Checked = True) Then
            Me.GroupBox2.Enabled = False
        Else
            ' Any other state, such as option 1 being checked, re-enables the box. Because both
            ' branches assign Enabled, each run leaves the box matching the current selection.
            Me.GroupBox2.Enabled = True
        End If
    End Sub
End Class
