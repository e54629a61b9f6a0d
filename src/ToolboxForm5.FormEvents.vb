' Event handlers for a form that restores and saves the selected tab, toggles controls while work
' runs, and keeps option radios in step. OnFormLoad reads the tab index stored under "GJ_LastGJ",
' and OnOkClick writes it back under the same key. OnOkClick saves only after OnFormLoad has
' cleared _isLocked. The two enable helpers swap input controls for progress bars. The remaining
' handlers show help, close the form or show a fixed hint.
Partial Public Class ToolboxForm5
    Inherits System.Windows.Forms.Form

    Friend WithEvents EighthLabel As System.Windows.Forms.Label
    Friend WithEvents FifteenthLabel As System.Windows.Forms.Label
    Friend WithEvents SixteenthLabel As System.Windows.Forms.Label
    Friend WithEvents EighteenthLabel As System.Windows.Forms.Label
    Friend WithEvents NineteenthLabel As System.Windows.Forms.Label
    Friend WithEvents TwentiethLabel As System.Windows.Forms.Label
    Friend WithEvents ExtraR1Option As System.Windows.Forms.RadioButton
    Friend WithEvents ExtraR3Option As System.Windows.Forms.RadioButton
    Friend WithEvents ExtraR2Option As System.Windows.Forms.RadioButton
    Friend WithEvents ThirdLinkLabel As System.Windows.Forms.LinkLabel

    Private Sub OnFormLoad(sender As System.Object, e As System.EventArgs)
        Try
            ' _isLocked is cleared only after every step succeeds. If any step throws, the catch
            ' shows an error and the flag keeps its prior value, so OnOkClick may skip saving.
            OwnerWriter.Owner(Me, ExcelTools.ExcelHelper.GetOwnerForm(Me))
            GJ_ComboBox1.SelectedIndex = 0
            ''获取上一次保存的配置文件
            TabControl1.SelectedIndex = CInt(Val(ExcelTools.ExcelHelper.ReadSetting("GJ_LastGJ")))
            _isLocked = False
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' Every close request sets the flag; e.Cancel is never touched, so closing always goes ahead.
    ''' </summary>
    Private Sub OnFormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs)
        ''是否要关闭
        _hasPendingChange = True
    End Sub

    Private Sub OnOkClick(sender As System.Object, e As System.EventArgs)
        '保存最终选项
        If _isLocked Then Exit Sub
        ' The index is stored as text and read back through Val in OnFormLoad.
        ExcelTools.ExcelHelper.WriteSetting("GJ_LastGJ", CStr(TabControl1.SelectedIndex))
    End Sub

    ''' <summary>
    ''' Passing True disables the groups, the checkbox and both buttons and shows both progress
    ''' bars. The default False reverses all of them.
    ''' </summary>
    Private Sub SetControlsEnabled(Optional isCreat As Boolean = False)
        Frame2.Enabled = Not isCreat
        GroupBox1.Enabled = Not isCreat
        GroupBox2.Enabled = Not isCreat
        CheckBox1.Enabled = Not isCreat
        ProgressBar1.Visible = isCreat
        Button1.Enabled = Not isCreat
        GroupBox6.Enabled = Not isCreat
        GroupBox3.Enabled = Not isCreat
        GroupBox4.Enabled = Not isCreat
        ProgressBar2.Visible = isCreat
        Button4.Enabled = Not isCreat
    End Sub

    ''' <summary>
    ''' Same pattern for the GJ_ controls, with one progress bar.
    ''' </summary>
    Private Sub SetGjControlsEnabled(Optional isCreat As Boolean = False)
        GJ_GroupBox1.Enabled = Not isCreat
        GJ_GroupBox2.Enabled = Not isCreat
        GJ_GroupBox3.Enabled = Not isCreat
        GJ_ProgressBar1.Visible = isCreat
        GJ_Button1.Enabled = Not isCreat
    End Sub

    Private Sub OnShowHelpClick(sender As System.Object, e As System.EventArgs)
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub OnCenterFormClick(sender As System.Object, e As System.EventArgs)
        FormMethodRunner.Close(Me)
    End Sub

    ''' <summary>
    ''' The two checks are independent; when neither radio is checked, nothing changes.
    ''' ColumnCountInput is editable only under RPTTP.
    ''' </summary>
    Private Sub OnRadioStateChanged(sender As System.Object, e As System.EventArgs)
        If PrimaryRadio.Checked Then
            ModeOption1.Checked = True
            ColumnCountInput.Enabled = False
        End If
        If RPTTP.Checked Then
            ModeOption0.Checked = True
            ColumnCountInput.Enabled = True
        End If
    End Sub

    Private Sub OnHintLinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        MsgBox("异常订单" & vbLf & vbLf & "【有单号无付款】" & vbLf & "例如微信退款" & vbLf & "非本公司售后", MsgBoxStyle.Information, "小提示")
    End Sub

    ''' <summary>
    ''' Czml is enabled exactly when RadioFold is checked.
    ''' </summary>
    Private Sub OnOptionsLoaded(sender As System.Object, e As System.EventArgs)
        If RadioFold.Checked Then
            Czml.Enabled = True
        Else
            Czml.Enabled = False
        End If
    End Sub

    Private Sub OnLinkLabelInfoClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        MsgBox("异常订单" & vbLf & vbLf & "【有单号无付款】" & vbLf & "例如微信退款" & vbLf & "非本公司售后", MsgBoxStyle.Information, "小提示")
    End Sub

    Private Sub OnRecenterFormClick(sender As System.Object, e As System.EventArgs)
        FormMethodRunner.Close(Me)
    End Sub

    Private Sub OnHelpLinkClicked(sender As System.Object, e As System.EventArgs)
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub
End Class
