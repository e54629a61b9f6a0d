''' <summary>What the 批量添加图片文件 window's designer code needs and no file held: its constructor, the
''' controls it creates but nobody declared, the accessors its handlers call, and the wiring.</summary>
Partial Public Class ExcelToolboxForm13

    ''' <summary>
    ''' Dispose disposes this container only when disposing is True and it has been set; while it is
    ''' Nothing that call is skipped.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents DRTP_ZBDR As CheckBox
    Friend WithEvents DRTP_DBDR As CheckBox
    Friend WithEvents DRTP_chkCM As CheckBox
    Friend WithEvents LinkLabel4 As LinkLabel
    Friend WithEvents LinkLabel5 As LinkLabel
    Friend WithEvents LinkLabel6 As LinkLabel
    Friend WithEvents LinkLabel7 As LinkLabel
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents 清除所有文件夹记录ToolStripMenuItem As ToolStripMenuItem
    ''' <summary>The 弹出位置 value saved when the left option is not the one chosen.</summary>
    Private gWITPTP As String

    ''' <summary>
    ''' InitializeComponent has to run before the AddHandler lines, since each of them reads a
    ''' control field that it fills in; reading an event of a field that is still Nothing throws a
    ''' NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf OnFormLoad
        AddHandler Closing, AddressOf ValidateClosing
        ' Text boxes are wired to TextChanged, so each keystroke passes the current entry to
        ' WriteSetting unless _isBusy is True; a negative entry in this box goes through as an
        ' empty string.
        AddHandler tLeftRightBlank.TextChanged, AddressOf OnConfirmClick
        ' For the height and width boxes a negative entry is written as resource string 5222
        ' instead.
        AddHandler DrtpGdTextBox.TextChanged, AddressOf OnReadInputValues
        AddHandler DrtpKdTextBox.TextChanged, AddressOf OnSaveSettings
        AddHandler DrtpXskzmCheck.CheckedChanged, AddressOf OnTestClick
        AddHandler FeatureCheckBox.CheckedChanged, AddressOf OnOptionChanged
        ' Option4 and Option5 switch two control groups between enabled and visible states; each
        ' handler acts only when its late-bound check on the sender returns True.
        AddHandler Option4.CheckedChanged, AddressOf UpdateControlStates
        AddHandler Option5.CheckedChanged, AddressOf OnModeSwitched
        AddHandler DRTP_Option1.CheckedChanged, AddressOf OnValidateInput
        AddHandler DRTP_Option2.CheckedChanged, AddressOf OnOptionTwoClicked
        ' Option 3 and DrtpSdzhbCheck both decide whether the height and width boxes are enabled,
        ' so both handlers must keep the same rule.
        AddHandler DRTP_Option3.CheckedChanged, AddressOf UpdateInputFields
        AddHandler DRTP_OptionDX.CheckedChanged, AddressOf OnOptionDxChanged
        AddHandler DrtpSdzhbCheck.CheckedChanged, AddressOf OnOptionThreeChanged
        AddHandler SecondaryCheckBox.CheckedChanged, AddressOf OnGdCheckedChanged
        AddHandler DrtpDxbhCheck.CheckedChanged, AddressOf OnValidateOption
        ' OnSsxsToggled also updates _ssxsChecked, even while _isBusy is True.
        AddHandler DrtpSsxsCheck.CheckedChanged, AddressOf OnSsxsToggled
        AddHandler DRTP_LEFT.CheckedChanged, AddressOf SaveChangesClick
        AddHandler DRTP_MIDDLE.CheckedChanged, AddressOf CopyPathClick
        AddHandler TertiaryCheckBox.CheckedChanged, AddressOf ResetOptionsClick
        AddHandler DRTP_chkCM.CheckedChanged, AddressOf ToggleCheckBoxClick
        AddHandler DRTP_DBDR.CheckedChanged, AddressOf ApplyDirectoryOption
        AddHandler DRTP_ZBDR.CheckedChanged, AddressOf UpdateZoneOption
        AddHandler Command1.Click, AddressOf OpenSettingsClick
        AddHandler Command2.Click, AddressOf CloseForm
        AddHandler LinkLabel2.LinkClicked, AddressOf OnHelpLinkClicked
        AddHandler LinkLabel3.LinkClicked, AddressOf ShowHelpLink
        AddHandler LinkLabel7.LinkClicked, AddressOf ShowAboutLink
        AddHandler LinkLabel1.LinkClicked, AddressOf ShowContactLink
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Each accessor takes the form as an argument and returns one of its control fields; the
    ''' handlers pass Me.
    ''' </summary>
    Private Shared Function GetLeftRightBlank(ByVal form As ExcelToolboxForm13) As TextBox
        Return form.tLeftRightBlank
    End Function

    Private Shared Function GetDRTPXSKZM(ByVal form As ExcelToolboxForm13) As CheckBox
        Return form.DrtpXskzmCheck
    End Function

    ''' <summary>
    ''' Returns FeatureCheckBox; OnModeSwitched enables it through this accessor, while
    ''' UpdateControlStates disables it by its field.
    ''' </summary>
    Private Shared Function GetDRTPMHPP(ByVal form As ExcelToolboxForm13) As CheckBox
        Return form.FeatureCheckBox
    End Function

    Private Shared Function GetDRTPDBDR(ByVal form As ExcelToolboxForm13) As CheckBox
        Return form.DRTP_DBDR
    End Function

    Private Shared Function GetDRTPZBDR(ByVal form As ExcelToolboxForm13) As CheckBox
        Return form.DRTP_ZBDR
    End Function

    Private Shared Function GetDRTPChkCM(ByVal form As ExcelToolboxForm13) As CheckBox
        Return form.DRTP_chkCM
    End Function

    ''' <summary>
    ''' Returns ApplyButton, so OnModeSwitched shows the same button that UpdateControlStates hides
    ''' by its field.
    ''' </summary>
    Private Shared Function GetXZML(ByVal form As ExcelToolboxForm13) As Button
        Return form.ApplyButton
    End Function

    ''' <summary>
    ''' Returns ModeComboBox; UpdateControlStates hides it through this accessor, and OnModeSwitched
    ''' shows it by its field.
    ''' </summary>
    Private Shared Function GetTML(ByVal form As ExcelToolboxForm13) As ComboBox
        Return form.ModeComboBox
    End Function

    Private Shared Function GetLML(ByVal form As ExcelToolboxForm13) As Label
        Return form.HintLabel
    End Function

    Private Shared Function GetBClearML(ByVal form As ExcelToolboxForm13) As Button
        Return form.bClearML
    End Function

    ''' <summary>
    ''' Returns TertiaryCheckBox, the box UpdateControlStates hides through this accessor and
    ''' OnModeSwitched shows by its field.
    ''' </summary>
    Private Shared Function GetDRTPCZML(ByVal form As ExcelToolboxForm13) As CheckBox
        Return form.TertiaryCheckBox
    End Function

    Private Shared Function GetDRTPOption1(ByVal form As ExcelToolboxForm13) As RadioButton
        Return form.DRTP_Option1
    End Function

    Private Shared Function GetDRTPOption3(ByVal form As ExcelToolboxForm13) As RadioButton
        Return form.DRTP_Option3
    End Function

    Private Shared Function GetDRTPGD(ByVal form As ExcelToolboxForm13) As TextBox
        Return form.DrtpGdTextBox
    End Function

    Private Shared Function GetDRTPKD(ByVal form As ExcelToolboxForm13) As TextBox
        Return form.DrtpKdTextBox
    End Function

    ''' <summary>
    ''' Returns DrtpSdzhbCheck, not SecondaryCheckBox, so OnOptionThreeChanged reads the same box
    ''' both through this accessor and directly.
    ''' </summary>
    Private Shared Function GetDRTPSecondaryCheck(ByVal form As ExcelToolboxForm13) As CheckBox
        Return form.DrtpSdzhbCheck
    End Function

    ''' <summary>
    ''' Returns SecondaryCheckBox, which OnGdCheckedChanged reads to choose the value written under
    ''' resource 125160.
    ''' </summary>
    Private Shared Function GetDRTPYS(ByVal form As ExcelToolboxForm13) As CheckBox
        Return form.SecondaryCheckBox
    End Function

    Private Shared Function GetDRTPDXBH(ByVal form As ExcelToolboxForm13) As CheckBox
        Return form.DrtpDxbhCheck
    End Function
End Class
