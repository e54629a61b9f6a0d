' Drives a two-mode Excel tool form: SetSheetControlsEnabled and SetModeControlsEnabled each take
' one busy flag that disables a group of controls, shows that group's progress bar and, when work
' ends, re-enables the controls and clears its status labels. Two form-level flags hold shared
' state: _isClosing is set when the form starts closing, and _cancelRequested stops OpenHelpLink
' from saving the selected tab. The remaining handlers tie range options together: a non-blank
' YI_TextBox2 selects YI_RangeR2, and YI_CheckBox4 may stay checked only while YI_RangeR2 is
' selected.
Partial Public Class ExcelToolForm2
    Inherits System.Windows.Forms.Form

    Friend WithEvents 清除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DUO_RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents DUO_RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Public WithEvents DUO_TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DUO_MH As System.Windows.Forms.CheckBox
    Public WithEvents DUO_sheetR3 As System.Windows.Forms.RadioButton
    Public WithEvents DUO_sheetR1 As System.Windows.Forms.RadioButton
    Friend WithEvents DUO_N1 As System.Windows.Forms.NumericUpDown
    Public WithEvents DUO_sheetR2 As System.Windows.Forms.RadioButton
    Friend WithEvents DUO_Button3 As System.Windows.Forms.Button
    Public WithEvents DUO_TextBox2 As System.Windows.Forms.TextBox
    Public WithEvents DUO_RangeR2 As System.Windows.Forms.RadioButton
    Public WithEvents DUO_RangeR1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' Set to True by OnFormClosing; nothing here sets it back to False.
    ''' </summary>
    Private _isClosing As Boolean
    ''' <summary>
    ''' When True, OpenHelpLink returns before writing anything.
    ''' </summary>
    Private _cancelRequested As Boolean

    Private Sub OpenHelpLink(ByVal sender As Object, ByVal e As System.EventArgs)
        If _cancelRequested Then Exit Sub
        ' Saves the caption of the currently selected tab under this fixed setting key.
        ExcelTools.ExcelHelper.WriteSetting("使用说明", TabControl1.SelectedTab.Text)
    End Sub

    ''' <summary>
    ''' Called with True before work and with the default False after it, so one call both locks and
    ''' unlocks the same controls.
    ''' </summary>
    Private Sub SetSheetControlsEnabled(Optional ByVal busy As Boolean = False)
        Frame1.Enabled = Not busy
        Frame2.Enabled = Not busy
        GroupBox1.Enabled = Not busy
        GroupBox2.Enabled = Not busy
        YI_THbutton.Enabled = Not busy
        YI_CZbutton.Enabled = Not busy

        ' Status labels are cleared only on unlock, so progress text stays visible while the work
        ' runs.
        If Not busy Then
            Me.Ts1Label.Text = ""
            Ts2Label.Text = ""
        End If

        YI_ProgressBar1.Visible = busy
    End Sub

    Private Sub SetModeControlsEnabled(Optional ByVal busy As Boolean = False)
        GroupBox3.Enabled = Not busy
        DataGridView1.Enabled = Not busy
        GroupBox4.Enabled = Not busy
        Me.GroupBox5.Enabled = Not busy
        ' GroupBox2 is also toggled by SetSheetControlsEnabled, so unlocking either mode
        ' re-enables it even if the other mode is still busy.
        GroupBox2.Enabled = Not busy
        DUO_THbutton.Enabled = Not busy
        DUO_CZbutton.Enabled = Not busy
        DUO_PP.Enabled = Not busy
        DUO_RadioButton1.Enabled = Not busy
        DUO_RadioButton2.Enabled = Not busy
        DUO_DZB.Enabled = Not busy
        DUO_PictureBox1.Enabled = Not busy

        If Not busy Then
            DuoStatusLabel1.Text = ""
            DuoStatusLabel2.Text = ""
        End If

        DUO_ProgressBar1.Visible = busy
    End Sub

    Private Sub OnFormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        ' Only records the state; e.Cancel is left alone, so closing goes ahead.
        _isClosing = True
    End Sub

    Private Sub OnHelpButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub OnResetButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub OnCheckBox4Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Unchecking always re-enables YI_Text2 and stops here.
        If Not YI_CheckBox4.Checked Then YI_Text2.Enabled = True : Exit Sub

        ' A check is kept only while YI_RangeR2 is selected, and YI_Text2 is then disabled.
        If YI_RangeR2.Checked Then YI_Text2.Enabled = False : Exit Sub

        ' In any other case a message is shown and the check is undone.
        MsgBox("請確認是否选择个人指定的工作表", MsgBoxStyle.Information, "提示")

        YI_CheckBox4.Checked = False
    End Sub

    Private Sub OnTextBox2Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Trim makes whitespace count as empty: "  " selects YI_RangeR1, while "A1" selects
        ' YI_RangeR2.
        If Trim(YI_TextBox2.Text) <> "" Then
            YI_RangeR2.Checked = True
        Else
            YI_RangeR1.Checked = True
        End If
    End Sub
End Class
