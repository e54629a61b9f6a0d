' Event handlers that keep stored settings in step with the form's checkboxes, radio buttons and
' text boxes. Each handler reads a control's state through the shared reader helpers and passes a
' resource-table key and a value to ExcelHelper.WriteSetting. Boolean options store either a
' resource-table value or an empty string, and some options store their value for the unchecked
' state instead of the checked one. UpdateControlStates and OnModeSwitched swap groups of controls
' between enabled and visible states. UpdateInputFields and OnOptionThreeChanged enable or disable
' DrtpGdTextBox and DrtpKdTextBox. The _isBusy flag gates every settings write, though control
' updates and text normalization still run where they come before that check.
Partial Public Class ExcelToolboxForm13
    Inherits Form

    ''' <summary>
    ''' Holds DrtpSsxsCheck's checked state and is refreshed by OnSsxsToggled on every toggle, even
    ''' while _isBusy is set.
    ''' </summary>
    Private _ssxsChecked As Boolean
    ''' <summary>
    ''' When True, every handler that writes a setting returns before writing, so control changes
    ''' made in that period leave the store untouched.
    ''' </summary>
    Private _isBusy As Boolean

    ''' <summary>
    ''' Declared WithEvents so the designer can wire its events; OnOptionDxChanged reads its checked
    ''' state.
    ''' </summary>
    Public WithEvents DRTP_OptionDX As RadioButton

    Private Sub OnConfirmClick(sender As Object, e As EventArgs)
        Dim value As String
        ' The text is read and trimmed before the busy check, so normalization runs even when the
        ' result is then discarded.
        value = StringTrimmer.Invoke(ControlTextReader.Invoke(GetLeftRightBlank(Me), ControlTextReader.Text), StringTrimmer.Trimmed)
        ' A negative number is stored as an empty string. For example, " -3 " trims to "-3",
        ' converts to -3, and the setting becomes "".
        If NumberConverter.Invoke(value, NumberConverter.ToNumber) < 0 Then value = ""
        If _isBusy = True Then Exit Sub
        ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(478974), value)
    End Sub

    Private Sub OnHelpLinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        ' Shows an information message box with a resource-table message and title; nothing is
        ' written and _isBusy is not consulted.
        MsgBoxRunner.Invoke(ExcelTools.ExcelHelper.GetResourceString(474984), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290), MsgBoxRunner.MsgBox)
        Exit Sub
    End Sub

    Private Sub OnFormLoad(sender As Object, e As EventArgs)
        ' Form setup is delegated to ExcelHelper.SetupForm and runs regardless of _isBusy.
        ExcelTools.ExcelHelper.SetupForm(Me)
    End Sub

    Private Sub OnTestClick(sender As Object, e As EventArgs)
        If _isBusy = True Then Exit Sub
        ' When checked, resource value 7694 is stored under key 477618; when unchecked, an empty
        ' string is stored.
        If CheckedReader.Invoke(GetDRTPXSKZM(Me), CheckedReader.Checked) Then
            ExcelTools.ExcelHelper.WriteSetting(ExcelTools.ExcelHelper.GetResourceString(477618), ExcelTools.ExcelHelper.GetResourceString(7694))
        Else
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(477618), "")
        End If
    End Sub

    Private Sub OnOptionChanged(sender As Object, e As EventArgs)
        If _isBusy = True Then Exit Sub
        ' This uses the same checked-to-7694, unchecked-to-empty pattern for FeatureCheckBox,
        ' under key 477542.
        If CheckedReader.Invoke(FeatureCheckBox, CheckedReader.Checked) Then
            ExcelTools.ExcelHelper.WriteSetting(ExcelTools.ExcelHelper.GetResourceString(477542), ExcelTools.ExcelHelper.GetResourceString(7694))
        Else
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(477542), "")
        End If
    End Sub

    Private Sub UpdateControlStates(sender As Object, e As EventArgs)
        If _isBusy = True Then Exit Sub
        ' A sender member named by resource string 321604 is read by late binding and converted to
        ' Boolean. The handler proceeds only when it is True, so an event from a sender reporting
        ' False changes nothing.
        If Not BooleanConversion.Invoke(LateGetRunner.Invoke(sender, Nothing, ExcelTools.ExcelHelper.GetResourceString(321604), New Object() {}, Nothing, Nothing, Nothing, LateGetRunner.LateGet), BooleanConversion.ToBoolean) Then Exit Sub
        ' GetDRTPXSKZM's control is enabled, four other controls are disabled, and five are
        ' hidden. OnModeSwitched reverses this with a partly different set of controls.
        ControlFlagSlots.SetControlState(GetDRTPXSKZM(Me), True, ControlFlagSlots.Enabled)
        ControlFlagSlots.SetControlState(FeatureCheckBox, False, ControlFlagSlots.Enabled)
        ControlFlagSlots.SetControlState(GetDRTPDBDR(Me), False, ControlFlagSlots.Enabled)
        ControlFlagSlots.SetControlState(DRTP_ZBDR, False, ControlFlagSlots.Enabled)
        ControlFlagSlots.SetControlState(DRTP_chkCM, False, ControlFlagSlots.Enabled)
        ControlFlagSlots.SetControlState(ApplyButton, False, ControlFlagSlots.Visible)
        ControlFlagSlots.SetControlState(GetTML(Me), False, ControlFlagSlots.Visible)
        ControlFlagSlots.SetControlState(HintLabel, False, ControlFlagSlots.Visible)
        ControlFlagSlots.SetControlState(GetBClearML(Me), False, ControlFlagSlots.Visible)
        ControlFlagSlots.SetControlState(GetDRTPCZML(Me), False, ControlFlagSlots.Visible)
        ' An empty string is stored under key 478888, and OnModeSwitched stores resource value
        ' 3142 under the same key, so the key records which of the two handlers ran last.
        ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(478888), "")
    End Sub

    Private Sub OnModeSwitched(sender As Object, e As EventArgs)
        If _isBusy = True Then Exit Sub
        ' This uses the same late-bound True check as UpdateControlStates, so only a sender
        ' reporting True switches the layout.
        If Not BooleanConversion.Invoke(LateGetRunner.Invoke(sender, Nothing, ResourceStrings.StringTable.GetString(321604), New Object() {}, Nothing, Nothing, Nothing, LateGetRunner.LateGet), BooleanConversion.ToBoolean) Then Exit Sub
        ControlFlagSlots.SetControlState(GetDRTPXSKZM(Me), False, ControlFlagSlots.Enabled)
        ControlFlagSlots.SetControlState(GetDRTPMHPP(Me), True, ControlFlagSlots.Enabled)
        ControlFlagSlots.SetControlState(GetDRTPDBDR(Me), True, ControlFlagSlots.Enabled)
        ControlFlagSlots.SetControlState(GetDRTPZBDR(Me), True, ControlFlagSlots.Enabled)
        ControlFlagSlots.SetControlState(GetDRTPChkCM(Me), True, ControlFlagSlots.Enabled)
        ControlFlagSlots.SetControlState(GetXZML(Me), True, ControlFlagSlots.Visible)
        ControlFlagSlots.SetControlState(ModeComboBox, True, ControlFlagSlots.Visible)
        ControlFlagSlots.SetControlState(GetLML(Me), True, ControlFlagSlots.Visible)
        ControlFlagSlots.SetControlState(bClearML, True, ControlFlagSlots.Visible)
        ControlFlagSlots.SetControlState(TertiaryCheckBox, True, ControlFlagSlots.Visible)
        ' The 3142 value here is the counterpart of the empty string that UpdateControlStates
        ' writes to key 478888.
        ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(478888), ExcelTools.ExcelHelper.GetResourceString(3142))
    End Sub

    Private Sub OnValidateInput(sender As Object, e As EventArgs)
        If _isBusy = True Then Exit Sub
        ' Radio option 1 stores 7694 under key 45018 when selected and an empty string otherwise.
        If CheckedReader.Invoke(GetDRTPOption1(Me), CheckedReader.RadioButtonChecked) Then
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(45018), ResourceStrings.StringTable.GetString(7694))
        Else
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(45018), "")
        End If
    End Sub

    Private Sub OnOptionTwoClicked(sender As Object, e As EventArgs)
        If _isBusy = True Then Exit Sub
        ' This pattern is inverted: when selected, an empty string is stored under key 44962; when
        ' cleared, resource value 3142 is stored.
        If CheckedReader.Invoke(DRTP_Option2, CheckedReader.RadioButtonChecked) Then
            ExcelTools.ExcelHelper.WriteSetting(ExcelTools.ExcelHelper.GetResourceString(44962), "")
        Else
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(44962), ExcelTools.ExcelHelper.GetResourceString(3142))
        End If
    End Sub

    Private Sub OnOptionDxChanged(sender As Object, e As EventArgs)
        If _isBusy = True Then Exit Sub
        ' This is inverted like OnOptionTwoClicked, using key 475114 for DRTP_OptionDX.
        If CheckedReader.Invoke(DRTP_OptionDX, CheckedReader.RadioButtonChecked) Then
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(475114), "")
        Else
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(475114), ResourceStrings.StringTable.GetString(3142))
        End If
    End Sub

    Private Sub UpdateInputFields(sender As Object, e As EventArgs)
        ' The enable logic runs before the busy check, so the text boxes follow the radio state
        ' even while busy. With option 3 selected, the Gd box is enabled and the Kd box is enabled
        ' only if DrtpSdzhbCheck is unchecked; otherwise both are disabled.
        If CheckedReader.Invoke(GetDRTPOption3(Me), CheckedReader.RadioButtonChecked) Then
            ControlFlagSlots.SetControlState(DrtpGdTextBox, True, ControlFlagSlots.Enabled)
            If CheckedReader.Invoke(DrtpSdzhbCheck, CheckedReader.Checked) Then
                ControlFlagSlots.SetControlState(DrtpKdTextBox, False, ControlFlagSlots.Enabled)
            Else
                ControlFlagSlots.SetControlState(DrtpKdTextBox, True, ControlFlagSlots.Enabled)
            End If
        Else
            ControlFlagSlots.SetControlState(GetDRTPGD(Me), False, ControlFlagSlots.Enabled)
            ControlFlagSlots.SetControlState(DrtpKdTextBox, False, ControlFlagSlots.Enabled)
        End If
        If _isBusy = True Then Exit Sub
        ' Selecting option 3 stores 7694 under key 475678, and clearing it stores an empty string.
        If CheckedReader.Invoke(DRTP_Option3, CheckedReader.RadioButtonChecked) Then
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(475678), ExcelTools.ExcelHelper.GetResourceString(7694))
        Else
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(475678), "")
        End If
    End Sub

    Private Sub OnGdCheckedChanged(sender As Object, e As EventArgs)
        If _isBusy = True Then Exit Sub
        ' The checkbox from GetDRTPYS stores 7694 under key 125160 when checked and an empty
        ' string when unchecked.
        If CheckedReader.Invoke(GetDRTPYS(Me), CheckedReader.Checked) Then
            ExcelTools.ExcelHelper.WriteSetting(ExcelTools.ExcelHelper.GetResourceString(125160), ResourceStrings.StringTable.GetString(7694))
        Else
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(125160), "")
        End If
    End Sub

    Private Sub OnReadInputValues(sender As Object, e As EventArgs)
        Dim value As String
        ' This reads the Gd text box, and the same normalization runs before the busy check as in
        ' OnConfirmClick.
        value = StringTrimmer.Invoke(ControlTextReader.Invoke(DrtpGdTextBox, ControlTextReader.Text), StringTrimmer.Trimmed)
        ' A negative number is replaced by resource value 5222 rather than an empty string. For
        ' example, "-5" becomes that value, while "12" is stored as "12".
        If NumberConverter.Invoke(value, NumberConverter.ToNumber) < 0 Then value = ExcelTools.ExcelHelper.GetResourceString(5222)
        If _isBusy = True Then Exit Sub
        ExcelTools.ExcelHelper.WriteSetting(ExcelTools.ExcelHelper.GetResourceString(475660), value)
    End Sub

    Private Sub OnSaveSettings(sender As Object, e As EventArgs)
        Dim value As String
        ' This follows the same read-trim-replace pattern as OnReadInputValues, for the Kd text
        ' box under key 475642.
        value = StringTrimmer.Invoke(ControlTextReader.Invoke(GetDRTPKD(Me), ControlTextReader.Text), StringTrimmer.Trimmed)
        If NumberConverter.Invoke(value, NumberConverter.ToNumber) < 0 Then value = ResourceStrings.StringTable.GetString(5222)
        If _isBusy = True Then Exit Sub
        ExcelTools.ExcelHelper.WriteSetting(ExcelTools.ExcelHelper.GetResourceString(475642), value)
    End Sub

    Private Sub OnOptionThreeChanged(sender As Object, e As EventArgs)
        ' The Kd enable rule from UpdateInputFields is repeated here, using the check returned by
        ' GetDRTPSecondaryCheck. It runs before the busy check.
        If CheckedReader.Invoke(DRTP_Option3, CheckedReader.RadioButtonChecked) Then
            If CheckedReader.Invoke(GetDRTPSecondaryCheck(Me), CheckedReader.Checked) Then
                ControlFlagSlots.SetControlState(DrtpKdTextBox, False, ControlFlagSlots.Enabled)
            Else
                ControlFlagSlots.SetControlState(DrtpKdTextBox, True, ControlFlagSlots.Enabled)
            End If
        Else
            ControlFlagSlots.SetControlState(GetDRTPKD(Me), False, ControlFlagSlots.Enabled)
        End If
        If _isBusy = True Then Exit Sub
        ' This is inverted: when DrtpSdzhbCheck is checked, an empty string is stored under key
        ' 475568; when unchecked, resource value 3142 is stored.
        If CheckedReader.Invoke(DrtpSdzhbCheck, CheckedReader.Checked) Then
            ExcelTools.ExcelHelper.WriteSetting(ExcelTools.ExcelHelper.GetResourceString(475568), "")
        Else
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(475568), ResourceStrings.StringTable.GetString(3142))
        End If
    End Sub

    Private Sub OnValidateOption(sender As Object, e As EventArgs)
        If _isBusy = True Then Exit Sub
        ' This is inverted for the GetDRTPDXBH checkbox: checked stores an empty string under key
        ' 475388, and unchecked stores 3142.
        If CheckedReader.Invoke(GetDRTPDXBH(Me), CheckedReader.Checked) Then
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(475388), "")
        Else
            ExcelTools.ExcelHelper.WriteSetting(ExcelTools.ExcelHelper.GetResourceString(475388), ResourceStrings.StringTable.GetString(3142))
        End If
    End Sub

    Private Sub OnSsxsToggled(sender As Object, e As EventArgs)
        ' The field is updated before the busy check, so it tracks the checkbox even when no
        ' setting is written.
        _ssxsChecked = CheckedReader.Invoke(DrtpSsxsCheck, CheckedReader.Checked)
        If _isBusy = True Then Exit Sub
        ' This is inverted: checked stores an empty string under key 476370, and unchecked stores
        ' 3142.
        If CheckedReader.Invoke(DrtpSsxsCheck, CheckedReader.Checked) Then
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(476370), "")
        Else
            ExcelTools.ExcelHelper.WriteSetting(ExcelTools.ExcelHelper.GetResourceString(476370), ResourceStrings.StringTable.GetString(3142))
        End If
    End Sub

End Class
