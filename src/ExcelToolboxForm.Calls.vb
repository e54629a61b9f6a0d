' The form's own accessors that its handlers call under these names, and the wiring of its handlers.
Partial Public Class ExcelToolboxForm

    ''' <summary>
    ''' InitializeComponent has to run first, because it creates the controls whose events are wired
    ''' below; wiring before it would find those fields still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler FormClosing, AddressOf HandleFormClosing
        AddHandler FormClosed, AddressOf ReleaseResources
        AddHandler Load, AddressOf InitializeForm
        AddHandler TabControl1.SelectedIndexChanged, AddressOf ShowNotice
        AddHandler CG_Exit.Click, AddressOf ShowPrimaryForm
        AddHandler KZ_Exit.Click, AddressOf ShowSecondaryForm
        AddHandler CG_Combo1.SelectedIndexChanged, AddressOf UpdateCountValues
        AddHandler SmButton.Click, AddressOf ShowInfoMessage
        ' Option3 and Option4 share one handler, as do CG_Option1 and CG_Option2 below. Toggling a
        ' radio pair raises CheckedChanged on both buttons, so each handler runs twice per switch.
        AddHandler Option3.CheckedChanged, AddressOf UpdateCheckStates
        AddHandler Option4.CheckedChanged, AddressOf UpdateCheckStates
        AddHandler CG_LinkLabel1.LinkClicked, AddressOf ShowLinkInfo
        AddHandler LinkLabel2.LinkClicked, AddressOf ShowLinkMessage
        AddHandler KZ_LinkLabel1.LinkClicked, AddressOf ShowHelpInfo
        AddHandler CG_Option1.CheckedChanged, AddressOf UpdateVisibility
        AddHandler CG_Option2.CheckedChanged, AddressOf UpdateVisibility
        AddHandler CgCheckBox.CheckedChanged, AddressOf ApplyOptionVisibility
        ' Check3 and ExtraCheckBox use Click rather than CheckedChanged, so setting their Checked
        ' property in code does not run these handlers.
        AddHandler Check3.Click, AddressOf ResetFrame3
        AddHandler ExtraCheckBox.Click, AddressOf HideCheck3
        AddHandler KzCheckBox.CheckedChanged, AddressOf UpdateKzCzml
        AddHandler NumberOne.ValueChanged, AddressOf ShowKzError
        ' SlButton builds the three-sheet template workbook in CreateTemplateWorkbook_Click.
        AddHandler SlButton.Click, AddressOf CreateTemplateWorkbook_Click
    End Sub

    ''' <summary>Hidden text by number: an opaque token (see HiddenStrings.vb), nothing decoded.</summary>
    Private Shared Function GetResourceObject(ByVal id As Integer) As Object
        ' The text is returned as Object, so callers that need a String, such as member names
        ' passed to CallByName, wrap the result in CStr.
        Return ResourceLoader.StringResources.GetString(id)
    End Function

    ''' <summary>Saves a setting under its key (the 配置表 cells the form keeps its choices in).</summary>
    Private Shared Sub WriteSetting(ByVal key As String, ByVal value As String)
        ' Only delegates to ExcelHelper.WriteSetting, which does the storing.
        ExcelTools.ExcelHelper.WriteSetting(key, value)
    End Sub

    Private Shared Sub ActivateWorksheet(ByVal sheet As Object)
        ' The cast to _Worksheet makes Activate resolve to the method rather than the Worksheet
        ' Activate event of the same name. A sheet of another kind fails the cast and throws.
        CType(sheet, Microsoft.Office.Interop.Excel._Worksheet).Activate()
    End Sub

    ''' <summary>
    ''' These shared getters hand one form's controls to code that holds the form instance. Each
    ''' returns the field as it stands, with no check for Nothing.
    ''' </summary>
    Private Shared Function GetTabControl1(ByVal f As ExcelToolboxForm) As TabControl
        Return f.TabControl1
    End Function

    Private Shared Function GetCGFrame2(ByVal f As ExcelToolboxForm) As GroupBox
        Return f.CG_Frame2
    End Function

    Private Shared Function GetFrame4(ByVal f As ExcelToolboxForm) As GroupBox
        Return f.Frame4
    End Function

    Private Shared Function GetCheckBox1(ByVal f As ExcelToolboxForm) As CheckBox
        Return f.CheckBox1
    End Function

    Private Shared Function GetKZFrame1(ByVal f As ExcelToolboxForm) As GroupBox
        Return f.KZ_frame1
    End Function

    Private Shared Function GetKZFrame2(ByVal f As ExcelToolboxForm) As GroupBox
        Return f.KZ_frame2
    End Function

    Private Shared Function GetKZFrame3(ByVal f As ExcelToolboxForm) As GroupBox
        Return f.KZ_frame3
    End Function

    ''' <summary>
    ''' Getter and field names differ here and below: GetKZQD returns QdButton2, GetCGN2
    ''' SecondNumeric, and GetCGWjjsm CgLinkLabel.
    ''' </summary>
    Private Shared Function GetKZQD(ByVal f As ExcelToolboxForm) As Button
        Return f.QdButton2
    End Function

    Private Shared Function GetCGCombo1(ByVal f As ExcelToolboxForm) As ComboBox
        Return f.CG_Combo1
    End Function

    Private Shared Function GetCGN2(ByVal f As ExcelToolboxForm) As NumericUpDown
        Return f.SecondNumeric
    End Function

    Private Shared Function GetOption3(ByVal f As ExcelToolboxForm) As RadioButton
        Return f.Option3
    End Function

    Private Shared Function GetCheck5(ByVal f As ExcelToolboxForm) As CheckBox
        Return f.Check5
    End Function

    Private Shared Function GetCGOption1(ByVal f As ExcelToolboxForm) As RadioButton
        Return f.CG_Option1
    End Function

    Private Shared Function GetGroupBox6(ByVal f As ExcelToolboxForm) As GroupBox
        Return f.GroupBox6
    End Function

    Private Shared Function GetCGWjjsm(ByVal f As ExcelToolboxForm) As LinkLabel
        Return f.CgLinkLabel
    End Function

    Private Shared Function GetCGCzml(ByVal f As ExcelToolboxForm) As CheckBox
        Return f.CzmlCheckBox
    End Function

    ''' <summary>
    ''' ExtraCheckBox is the control whose Click runs HideCheck3.
    ''' </summary>
    Private Shared Function GetCQCGS(ByVal f As ExcelToolboxForm) As CheckBox
        Return f.ExtraCheckBox
    End Function

    ''' <summary>
    ''' KzCheckBox is also the control whose CheckedChanged runs UpdateKzCzml.
    ''' </summary>
    Private Shared Function GetKZCWJJ(ByVal f As ExcelToolboxForm) As CheckBox
        Return f.KzCheckBox
    End Function

    Private Shared Function GetKZOption2(ByVal f As ExcelToolboxForm) As RadioButton
        Return f.KZ_Option2
    End Function

    Private Shared Function GetKZCzml(ByVal f As ExcelToolboxForm) As CheckBox
        Return f.KzCheckBoxCzml
    End Function
End Class
