' ExcelToolboxForm19's constructor and the controls its layout (InitializeComponent in
' ExcelToolboxForm19.vb) creates and no file declared, with the type the layout gives each; its
' handlers wired to the controls they are written for.
Partial Public Class ExcelToolboxForm19

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Combo1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Command2 As System.Windows.Forms.Button
    Friend WithEvents Command3 As System.Windows.Forms.Button
    ''' <summary>
    ''' Its text chooses the scope for 按条件定位: the used range, the visible cells of the used range,
    ''' or the current selection.
    ''' </summary>
    Friend WithEvents ConditionCombo As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Its text, such as (大于), chooses the comparison in 按条件定位; size comparisons need a numeric
    ''' input.
    ''' </summary>
    Friend WithEvents CriteriaCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents PlainCalcRadio As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RangeCalcRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ShowButton As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Holds the search term for 按条件定位; when it is empty, that routine only moves focus back to
    ''' this box.
    ''' </summary>
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents YScom As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' InitializeComponent must run before the AddHandler calls, since it creates the controls, and
    ''' attaching to a control that is still Nothing would throw.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf InitializeForm
        ' Each tab change saves the tab index under the setting TJDW, unless _isSheetReady is
        ' True.
        AddHandler TabControl1.SelectedIndexChanged, AddressOf ShowInfoMessage
        ' LocateByActiveTab acts only for tab 0, the condition search, and tab 4, the
        ' multi-condition row search.
        AddHandler Command1.Click, AddressOf LocateByActiveTab
        AddHandler Button3.Click, AddressOf ShowInfoMessage2
        AddHandler Command3.Click, AddressOf ShowHelpDialog
        ' Pressing Enter here or in DTJ_cxTXT runs the same search as Command1.
        AddHandler Text1.KeyPress, AddressOf HandleEnterKeyPress
        AddHandler DTJ_cxTXT.KeyPress, AddressOf HandleKeyPressForward
        ' While _isSheetReady is False, these changes reset the radio choice to RadioButton4 or
        ' RadioButton3.
        AddHandler Combo1.SelectedIndexChanged, AddressOf SelectDefaultRadio
        AddHandler TextBox2.TextChanged, AddressOf ResetRadioSelection
        AddHandler DTJ_SL.LinkClicked, AddressOf ShowLinkMessage
        ' Opens a new workbook and fills it with a sample table.
        AddHandler LinkLabel1.LinkClicked, AddressOf OnFormatLinkClicked
    End Sub

End Class
