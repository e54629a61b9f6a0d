' Saves and toggles UI state for the form. On load, the selected tab index is written as a setting
' unless _startupFlag is set. Closing sets _initialized. Two helpers switch between busy and idle
' layouts, one for the main controls and one for the KS_ option controls.
Partial Public Class ExcelToolboxForm6
    Inherits Form

    Public WithEvents Frame1 As GroupBox
    Public WithEvents Frame4 As GroupBox
    Public WithEvents KS_help As Button
    Public WithEvents KS_Exit As Button
    Public WithEvents KS_GroupBox2 As GroupBox
    Public WithEvents Label20 As Label
    Public WithEvents Label23 As Label
    Public WithEvents Label24 As Label
    Public WithEvents FgbzCheckBox As CheckBox

    Private Sub HandleFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If _startupFlag = False Then
            ' The setting key is read from a numbered string resource, and the stored value is the
            ' current TabControl1.SelectedIndex.
            ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(495028), TabControl1.SelectedIndex)
        End If
    End Sub

    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        _initialized = True
    End Sub

    ''' <summary>
    ''' Passing True disables the frames, the group boxes and Command1 and shows ProgressBar1.
    ''' Calling with no argument defaults to False, which re-enables them and hides the bar.
    ''' </summary>
    Private Sub SetMainControlsEnabled(Optional ByVal busy As Boolean = False)
        Frame1.Enabled = Not busy
        Frame2.Enabled = Not busy
        Frame3.Enabled = Not busy
        Frame4.Enabled = Not busy
        Frame6.Enabled = Not busy
        GroupBox1.Enabled = Not busy
        GroupBox2.Enabled = Not busy

        ProgressBar1.Visible = busy
        Command1.Enabled = Not busy
    End Sub

    ''' <summary>
    ''' Works the same way for the KS_ group boxes, KS_ProgressBar1 and QuickSplitButton, and is
    ''' independent of SetMainControlsEnabled.
    ''' </summary>
    Private Sub SetOptionControlsEnabled(Optional ByVal busy As Boolean = False)
        KS_GroupBox1.Enabled = Not busy
        KS_GroupBox2.Enabled = Not busy
        KS_GroupBox3.Enabled = Not busy
        KS_GroupBox4.Enabled = Not busy
        KS_GroupBox5.Enabled = Not busy
        KS_ProgressBar1.Visible = busy
        QuickSplitButton.Enabled = Not busy
    End Sub

End Class
