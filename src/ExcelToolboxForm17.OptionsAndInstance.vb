' Holds event handlers and shared accessors for a Windows Forms form. One handler turns controls
' on or off from the checked state of radio buttons. Another copies a string-table text into a
' target control, choosing it by the current combo box text. Two link handlers open dialogs tagged
' with a value read late-bound from the clicked link. A shared constructor prepares the string
' table and resource loader before any code in the class runs, and the shared Set and Get
' functions take the form as Object and cast it, so other code can assign or read single control
' fields without a typed reference.
Partial Class ExcelToolboxForm17
    Inherits Form

    ''' <summary>
    ''' Recomputes enabled states from the current checked states instead of toggling them, so
    ''' running it twice in a row leaves the controls exactly as one run does. Property changes go
    ''' through ControlFlagWriter, called with the target control, the new value and the Enabled
    ''' selector.
    ''' </summary>
    Private Sub OnCheckButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        ' While _isInitialized is True the handler returns before touching any control, so every
        ' enabled state stays as it was.
        If _isInitialized Then
            Return
        End If
        ' The radio button returned by ReadZZHQ drives three controls together: checked enables
        ' all three, unchecked disables all three. The first control is fetched through ReadZZFGF
        ' in the checked branch and read from the FgfCheckBox field in the unchecked branch.
        If CheckedStateReader.Invoke(ReadZZHQ(Me), CheckedStateReader.RadioButtonChecked) Then
            ControlFlagWriter.Invoke(ReadZZFGF(Me), True, ControlFlagWriter.Enabled)
            ControlFlagWriter.Invoke(FgfCombo, True, ControlFlagWriter.Enabled)
            ControlFlagWriter.Invoke(ReadZZYCCF(Me), True, ControlFlagWriter.Enabled)
        Else
            ' Each line here disables the control that the matching line above enables, so the
            ' three controls end up in the same state.
            ControlFlagWriter.Invoke(FgfCheckBox, False, ControlFlagWriter.Enabled)
            ControlFlagWriter.Invoke(FgfCombo, False, ControlFlagWriter.Enabled)
            ControlFlagWriter.Invoke(ReadZZYCCF(Me), False, ControlFlagWriter.Enabled)
        End If
        ' A second, independent rule with the opposite sense: a checked HsRadioButton disables the
        ' group and an unchecked one enables it. It runs after the first rule, so both apply on
        ' every click that passes the guard. The group is reached through ReadZZGrWZ in one branch
        ' and through the ZZ_grWZ field in the other.
        If CheckedStateReader.Invoke(HsRadioButton, CheckedStateReader.RadioButtonChecked) Then
            ControlFlagWriter.Invoke(ReadZZGrWZ(Me), False, ControlFlagWriter.Enabled)
        Else
            ControlFlagWriter.Invoke(ZZ_grWZ, True, ControlFlagWriter.Enabled)
        End If
    End Sub

    ''' <summary>
    ''' Maps the text shown in the ZZ_CYcom combo box to a text for the ZZ_regstr control. The
    ''' lookup is a fixed table of ten cases, each comparing the combo text with a string-table
    ''' entry or with a value built by CStr(BoxInt(...)).
    ''' </summary>
    Private Sub OnRegisterButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        ' The match is made on text, not on an index, so a case runs only when its value equals
        ' this text exactly.
        Dim selection As String = ControlTextReader.Invoke(ZZ_CYcom, ControlTextReader.ComboBoxText)
        ' Select Case runs only the first case whose value equals the text. If two case
        ' expressions give the same string, only the earlier branch runs. A text that matches no
        ' case leaves the target's Text unchanged.
        Select Case selection
            Case ResourceLoader.StringResources.GetString(335402)
                ControlTextSetter.Invoke(ReadZZRegstr(Me), ResourceLoader.StringResources.GetString(338716), ControlTextSetter.Text)
            Case ResourceLoader.StringResources.GetString(335368)
                ControlTextSetter.Invoke(ReadZZRegstr(Me), ResourceLoader.StringResources.GetString(82712), ControlTextSetter.Text)
            Case ResourceLoader.StringResources.GetString(335342)
                ControlTextSetter.Invoke(ZZ_regstr, ResourceLoader.StringResources.GetString(338702), ControlTextSetter.Text)
            Case ResourceLoader.StringResources.GetString(335298)
                ' Some branches write a value built with CStr(BoxInt(...)) instead of a
                ' string-table entry. It goes through the same Text selector, so the target gets
                ' whatever string that conversion returns.
                ControlTextSetter.Invoke(ZZ_regstr, CStr(BoxInt(84484)), ControlTextSetter.Text)
            Case ResourceLoader.StringResources.GetString(335440)
                ControlTextSetter.Invoke(ReadZZRegstr(Me), ResourceLoader.StringResources.GetString(338748), ControlTextSetter.Text)
            Case CStr(BoxInt(335288))
                ControlTextSetter.Invoke(ZZ_regstr, CStr(BoxInt(338684)), ControlTextSetter.Text)
            ' An empty combo text clears the target, so no text from an earlier choice stays
            ' behind when nothing is chosen.
            Case ""
                ControlTextSetter.Invoke(ReadZZRegstr(Me), "", ControlTextSetter.Text)
            Case ResourceLoader.StringResources.GetString(81152)
                ControlTextSetter.Invoke(ZZ_regstr, ResourceLoader.StringResources.GetString(81170), ControlTextSetter.Text)
            Case CStr(BoxInt(338662))
                ControlTextSetter.Invoke(ReadZZRegstr(Me), CStr(BoxInt(82694)), ControlTextSetter.Text)
            Case ResourceLoader.StringResources.GetString(335472)
                ControlTextSetter.Invoke(ReadZZRegstr(Me), CStr(BoxInt(338836)), ControlTextSetter.Text)
        End Select
    End Sub

    ''' <summary>
    ''' Builds a fresh FillOptionsForm on each click, so no dialog state carries over from an
    ''' earlier click.
    ''' </summary>
    Private Sub OnHelpLinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        Dim dialog As New FillOptionsForm()
        ' The tag comes from a late-bound get on the clicked link label. The member name is
        ' string-table entry 36224 and no arguments are passed. StringConversion turns the result
        ' into text, and TagWriter stores it as the dialog's Tag. Because the lookup is late
        ' bound, a member name that sender lacks fails only at run time, when the link is clicked.
        TagWriter.Invoke(dialog, StringConversion.Invoke(LateGetRunner.Invoke(sender, Nothing, ResourceLoader.StringResources.GetString(36224), New Object() {}, Nothing, Nothing, Nothing, LateGetRunner.LateGet), StringConversion.ToText), TagWriter.Tag)
        ' Tag is written before the dialog is shown, so the value is already in place when the
        ' dialog starts handling its own events.
        ControlBinder.Invoke(dialog, ControlBinder.Show)
    End Sub

    ''' <summary>
    ''' Follows the same steps as OnHelpLinkClicked but opens a DeleteContentDialog. Here the member
    ''' name for the late-bound get comes from CStr(BoxInt(36224)) rather than from the string
    ''' table.
    ''' </summary>
    Private Sub OnAboutLinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        Dim dialog As New DeleteContentDialog()
        TagWriter.Invoke(dialog, StringConversion.Invoke(LateGetRunner.Invoke(sender, Nothing, CStr(BoxInt(36224)), New Object() {}, Nothing, Nothing, Nothing, LateGetRunner.LateGet), StringConversion.ToText), TagWriter.Tag)
        ControlBinder.Invoke(dialog, ControlBinder.Show)
    End Sub

    ''' <summary>
    ''' The runtime runs a shared constructor once, before the first instance is created or any
    ''' shared member is used. Both resource sources are therefore ready before any handler here
    ''' asks for a string.
    ''' </summary>
    Shared Sub New()
        ' These calls sit here rather than in an instance constructor, so they run only once no
        ' matter how many forms are created.
        ResourceStrings.StringTable.Initialize()
        EmbeddedResources.ResourceLoader.EnsureInitialized()
    End Sub

    ''' <summary>
    ''' Lets callers check whether the shared form reference has been set before they call
    ''' GetInstance, which returns the same field.
    ''' </summary>
    Friend Shared Function IsInstanceNull() As Boolean
        Return _sharedInstance Is Nothing
    End Function

    ''' <summary>
    ''' Returns the stored shared form as it is and creates nothing. A caller that skips
    ''' IsInstanceNull must be ready to get Nothing.
    ''' </summary>
    Friend Shared Function GetInstance() As ExcelToolboxForm17
        Return _sharedInstance
    End Function

    ''' <summary>
    ''' The Set functions below all share one shape. Each casts instance to ExcelToolboxForm17 and
    ''' control to the field's control type, then stores it in the field. A wrong type for either
    ''' argument raises InvalidCastException, and a Nothing instance raises NullReferenceException.
    ''' A Nothing control is stored as Nothing, which clears the field.
    ''' </summary>
    Friend Shared Sub SetCheckBox2(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).CheckBox2 = DirectCast(control, CheckBox)
    End Sub

    Friend Shared Sub SetCheckBox1(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).CheckBox1 = DirectCast(control, CheckBox)
    End Sub

    ''' <summary>
    ''' The setter name and the field it writes differ here: SetR3 fills RadioOption3, and SetR2
    ''' below fills RadioOption2. Search by field name when tracing where a control comes from.
    ''' </summary>
    Friend Shared Sub SetR3(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).RadioOption3 = DirectCast(control, RadioButton)
    End Sub

    Friend Shared Sub SetR2(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).RadioOption2 = DirectCast(control, RadioButton)
    End Sub

    Friend Shared Sub SetGroupBox2(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).GroupBox2 = DirectCast(control, GroupBox)
    End Sub

    Friend Shared Sub SetLabel1(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Label1 = DirectCast(control, Label)
    End Sub

    Friend Shared Sub SetRadioButton4(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).RadioButton4 = DirectCast(control, RadioButton)
    End Sub

    Friend Shared Sub SetRadioButton2(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).RadioButton2 = DirectCast(control, RadioButton)
    End Sub

    Friend Shared Sub SetRadioButton6(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).RadioButton6 = DirectCast(control, RadioButton)
    End Sub

    Friend Shared Sub SetCheckBox3(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).CheckBox3 = DirectCast(control, CheckBox)
    End Sub

    ''' <summary>
    ''' SetTabControl1 and GetTabControl1 read and write the same field, so a control stored here is
    ''' what the getter returns later.
    ''' </summary>
    Friend Shared Sub SetTabControl1(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).TabControl1 = DirectCast(control, TabControl)
    End Sub

    Friend Shared Sub SetLinkLabel1(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).LinkLabel1 = DirectCast(control, LinkLabel)
    End Sub

    Friend Shared Sub SetLabel53(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Label53 = DirectCast(control, Label)
    End Sub

    Friend Shared Sub SetLBCheck3(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).LB_check3 = DirectCast(control, CheckBox)
    End Sub

    Friend Shared Sub SetLBCheck1(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).LB_check1 = DirectCast(control, CheckBox)
    End Sub

    Friend Shared Sub SetLBN31(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).LB_N31 = DirectCast(control, NumericUpDown)
    End Sub

    Friend Shared Sub SetLBR3(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).LB_R3 = DirectCast(control, RadioButton)
    End Sub

    Friend Shared Sub SetLBN22(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).LB_N22 = DirectCast(control, NumericUpDown)
    End Sub

    Friend Shared Sub SetLabel37(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Label37 = DirectCast(control, Label)
    End Sub

    Friend Shared Sub SetLBCom22(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).LB_Com22 = DirectCast(control, ComboBox)
    End Sub

    Friend Shared Sub SetLabel36(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Label36 = DirectCast(control, Label)
    End Sub

    Friend Shared Sub SetLabel35(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Label35 = DirectCast(control, Label)
    End Sub

    Friend Shared Sub SetLBCom21(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).LB_Com21 = DirectCast(control, ComboBox)
    End Sub

    Friend Shared Sub SetLBN21(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).LB_N21 = DirectCast(control, NumericUpDown)
    End Sub

    Friend Shared Sub SetLBR2(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).LB_R2 = DirectCast(control, RadioButton)
    End Sub

    Friend Shared Sub SetGroupBox12(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).GroupBox12 = DirectCast(control, GroupBox)
    End Sub

    Friend Shared Sub SetLBR1XX2(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).LB_R1_XX2 = DirectCast(control, RadioButton)
    End Sub

    Friend Shared Sub SetGroupBox13(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).GroupBox13 = DirectCast(control, GroupBox)
    End Sub

    Friend Shared Sub SetLBExample(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).LB_example = DirectCast(control, Label)
    End Sub

    Friend Shared Sub SetLabel43(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Label43 = DirectCast(control, Label)
    End Sub

    ''' <summary>
    ''' SetLBQD stores into lbQuitButton and SetLBHelp into lbHelpButton. The DC setters further
    ''' down follow the same pattern for the dc buttons.
    ''' </summary>
    Friend Shared Sub SetLBQD(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).lbQuitButton = DirectCast(control, Button)
    End Sub

    Friend Shared Sub SetLBHelp(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).lbHelpButton = DirectCast(control, Button)
    End Sub

    Friend Shared Sub SetGroupBox7(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).GroupBox7 = DirectCast(control, GroupBox)
    End Sub

    ''' <summary>
    ''' SetLBCHLGS writes the lbCheckBox field, not a field named after the setter.
    ''' </summary>
    Friend Shared Sub SetLBCHLGS(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).lbCheckBox = DirectCast(control, CheckBox)
    End Sub

    Friend Shared Sub SetButton5(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Button5 = DirectCast(control, Button)
    End Sub

    Friend Shared Sub SetRadioButton11(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).RadioButton11 = DirectCast(control, RadioButton)
    End Sub

    Friend Shared Sub SetFrame1(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Frame1 = DirectCast(control, GroupBox)
    End Sub

    ''' <summary>
    ''' SetR2com fills R2Combo, and SetDCR3com further down fills R3Combo. The combo fields drop the
    ''' prefixes used in the setter names.
    ''' </summary>
    Friend Shared Sub SetR2com(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).R2Combo = DirectCast(control, ComboBox)
    End Sub

    ''' <summary>
    ''' SetR5S1 and SetR8S1 fill FirstValueBox and ThirdValueBox, so these setter names do not
    ''' follow their field names.
    ''' </summary>
    Friend Shared Sub SetR5S1(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).FirstValueBox = DirectCast(control, TextBox)
    End Sub

    Friend Shared Sub SetR8S1(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).ThirdValueBox = DirectCast(control, TextBox)
    End Sub

    Friend Shared Sub SetLabel15(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Label15 = DirectCast(control, Label)
    End Sub

    ''' <summary>
    ''' SetR6N1 and GetR6N1 form a pair over Radio6Number, so a control stored here is what GetR6N1
    ''' returns later.
    ''' </summary>
    Friend Shared Sub SetR6N1(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Radio6Number = DirectCast(control, NumericUpDown)
    End Sub

    Friend Shared Sub SetLabel8(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Label8 = DirectCast(control, Label)
    End Sub

    Friend Shared Sub SetLabel7(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Label7 = DirectCast(control, Label)
    End Sub

    Friend Shared Sub SetR5(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Radio5 = DirectCast(control, RadioButton)
    End Sub

    Friend Shared Sub SetR4N1(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Radio4Number = DirectCast(control, NumericUpDown)
    End Sub

    Friend Shared Sub SetR2N2(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Radio2Number2 = DirectCast(control, NumericUpDown)
    End Sub

    Friend Shared Sub SetGroupBox16(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).GroupBox16 = DirectCast(control, GroupBox)
    End Sub

    Friend Shared Sub SetGroupBox9(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).GroupBox9 = DirectCast(control, GroupBox)
    End Sub

    Friend Shared Sub SetDCR3com(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).R3Combo = DirectCast(control, ComboBox)
    End Sub

    Friend Shared Sub SetDCR2Check2(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).DC_R2_Check2 = DirectCast(control, CheckBox)
    End Sub

    Friend Shared Sub SetDCR3Check(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).DC_R3_check = DirectCast(control, CheckBox)
    End Sub

    ''' <summary>
    ''' SetDCR3 writes OptionThreeRadio, while the DC_R3_check and DC_R2_Check fields keep names
    ''' close to their setters.
    ''' </summary>
    Friend Shared Sub SetDCR3(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).OptionThreeRadio = DirectCast(control, RadioButton)
    End Sub

    Friend Shared Sub SetDCR2Check1(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).DC_R2_Check1 = DirectCast(control, CheckBox)
    End Sub

    ''' <summary>
    ''' SetDCR2N2 fills OptionTwoSecondCount and SetDCR2N1 below fills OptionTwoFirstCount. Each
    ''' writes its own field, so the order of calls between them does not matter.
    ''' </summary>
    Friend Shared Sub SetDCR2N2(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).OptionTwoSecondCount = DirectCast(control, NumericUpDown)
    End Sub

    Friend Shared Sub SetDCR2N1(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).OptionTwoFirstCount = DirectCast(control, NumericUpDown)
    End Sub

    Friend Shared Sub SetDCR1Check(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).DC_R1_Check = DirectCast(control, CheckBox)
    End Sub

    Friend Shared Sub SetSeparatorTextBox(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).SeparatorTextBox = DirectCast(control, TextBox)
    End Sub

    Friend Shared Sub SetLabel34(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Label34 = DirectCast(control, Label)
    End Sub

    Friend Shared Sub SetLabel25(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Label25 = DirectCast(control, Label)
    End Sub

    Friend Shared Sub SetLabel28(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Label28 = DirectCast(control, Label)
    End Sub

    Friend Shared Sub SetDCQD(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).dcQuitButton = DirectCast(control, Button)
    End Sub

    Friend Shared Sub SetDCHelp(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).dcHelpButton = DirectCast(control, Button)
    End Sub

    Friend Shared Sub SetDCExit(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).dcExitButton = DirectCast(control, Button)
    End Sub

    Friend Shared Sub SetIgnoreCaseCheckBox(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).ignoreCaseCheckBox = DirectCast(control, CheckBox)
    End Sub

    Friend Shared Sub SetMultiLineCheckBox(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).multiLineCheckBox = DirectCast(control, CheckBox)
    End Sub

    ''' <summary>
    ''' SetZZYCCF writes the YccfCheckBox field, and the cast requires a CheckBox.
    ''' </summary>
    Friend Shared Sub SetZZYCCF(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).YccfCheckBox = DirectCast(control, CheckBox)
    End Sub

    Friend Shared Sub SetLabel44(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Label44 = DirectCast(control, Label)
    End Sub

    ''' <summary>
    ''' SetZZHS fills HsRadioButton, whose checked state OnCheckButtonClick reads to enable or
    ''' disable the ZZ_grWZ group. Storing a different control here changes which button that rule
    ''' follows.
    ''' </summary>
    Friend Shared Sub SetZZHS(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).HsRadioButton = DirectCast(control, RadioButton)
    End Sub

    Friend Shared Sub SetZZQC(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).ZZ_QC = DirectCast(control, RadioButton)
    End Sub

    Friend Shared Sub SetZZYC(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).ZZ_YC = DirectCast(control, RadioButton)
    End Sub

    Friend Shared Sub SetZZFG(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).ZZ_FG = DirectCast(control, RadioButton)
    End Sub

    Friend Shared Sub SetZZCHLGS(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).ZZ_cHLGS = DirectCast(control, CheckBox)
    End Sub

    Friend Shared Sub SetLabel22(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Label22 = DirectCast(control, Label)
    End Sub

    Friend Shared Sub SetLabel21(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Label21 = DirectCast(control, Label)
    End Sub

    Friend Shared Sub SetLblSL(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).lblSL = DirectCast(control, Label)
    End Sub

    Friend Shared Sub SetLabel16(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Label16 = DirectCast(control, Label)
    End Sub

    Friend Shared Sub SetButton10(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Button10 = DirectCast(control, Button)
    End Sub

    Friend Shared Sub SetRadioButton9(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).RadioButton9 = DirectCast(control, RadioButton)
    End Sub

    Friend Shared Sub SetButton8(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Button8 = DirectCast(control, Button)
    End Sub

    Friend Shared Sub SetButton9(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Button9 = DirectCast(control, Button)
    End Sub

    Friend Shared Sub SetLabel4(ByVal instance As Object, ByVal control As Object)
        DirectCast(instance, ExcelToolboxForm17).Label4 = DirectCast(control, Label)
    End Sub

    ''' <summary>
    ''' The Get functions mirror the setters. Each casts instance and returns the field typed as
    ''' Object, so callers must cast the result back to GroupBox, TabPage, TabControl or
    ''' NumericUpDown themselves. An instance of another type raises InvalidCastException, and a
    ''' field that was never assigned comes back as Nothing.
    ''' </summary>
    Friend Shared Function GetGroupBox3(ByVal instance As Object) As Object
        Return DirectCast(instance, ExcelToolboxForm17).GroupBox3
    End Function

    Friend Shared Function GetTabControl1(ByVal instance As Object) As Object
        Return DirectCast(instance, ExcelToolboxForm17).TabControl1
    End Function

    Friend Shared Function GetTabPage1(ByVal instance As Object) As Object
        Return DirectCast(instance, ExcelToolboxForm17).TabPage1
    End Function

    Friend Shared Function GetGroupBox15(ByVal instance As Object) As Object
        Return DirectCast(instance, ExcelToolboxForm17).GroupBox15
    End Function

    Friend Shared Function GetLBN21(ByVal instance As Object) As Object
        Return DirectCast(instance, ExcelToolboxForm17).LB_N21
    End Function

    Friend Shared Function GetGroupBox12(ByVal instance As Object) As Object
        Return DirectCast(instance, ExcelToolboxForm17).GroupBox12
    End Function

    Friend Shared Function GetGroupBox13(ByVal instance As Object) As Object
        Return DirectCast(instance, ExcelToolboxForm17).GroupBox13
    End Function

    Friend Shared Function GetGroupBox5(ByVal instance As Object) As Object
        Return DirectCast(instance, ExcelToolboxForm17).GroupBox5
    End Function

    ''' <summary>
    ''' GetR4N2 returns the RowCountInput field, whose name differs from the getter's.
    ''' </summary>
    Friend Shared Function GetR4N2(ByVal instance As Object) As Object
        Return DirectCast(instance, ExcelToolboxForm17).RowCountInput
    End Function

    Friend Shared Function GetR6N1(ByVal instance As Object) As Object
        Return DirectCast(instance, ExcelToolboxForm17).Radio6Number
    End Function

    ''' <summary>
    ''' GetR5N1 reads Radio5Number, while SetR5 writes the separate Radio5 radio button field.
    ''' </summary>
    Friend Shared Function GetR5N1(ByVal instance As Object) As Object
        Return DirectCast(instance, ExcelToolboxForm17).Radio5Number
    End Function

    ''' <summary>
    ''' GetR4N1 reads Radio4Number, the same field SetR4N1 writes, so the two make a round trip.
    ''' </summary>
    Friend Shared Function GetR4N1(ByVal instance As Object) As Object
        Return DirectCast(instance, ExcelToolboxForm17).Radio4Number
    End Function

    ''' <summary>
    ''' GetGroupBox16 returns the field that SetGroupBox16 assigns, typed as Object like the other
    ''' getters.
    ''' </summary>
    Friend Shared Function GetGroupBox16(ByVal instance As Object) As Object
        Return DirectCast(instance, ExcelToolboxForm17).GroupBox16
    End Function
End Class
