''' <summary>The controls ToolboxForm11.Designer.vb creates and the form's files use that no file
''' declared, with the types the designer gives them; the constructor that calls the designer's
''' InitializeComponent and wires the handlers the files hold (tab 1 highlights the rows its
''' markers name, tab 2 deletes blank rows).</summary>
Partial Public Class ToolboxForm11
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents cIsIncludeBlankRow As System.Windows.Forms.CheckBox
    Friend WithEvents FirstTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Group1Option1 As System.Windows.Forms.RadioButton
    Friend WithEvents Group1Option2 As System.Windows.Forms.RadioButton
    Friend WithEvents Group1Option3 As System.Windows.Forms.RadioButton
    Friend WithEvents Group2Option1 As System.Windows.Forms.RadioButton
    Friend WithEvents Group2Option2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents QuickSelectButton As System.Windows.Forms.TextBox
    Friend WithEvents RowSelectButton As System.Windows.Forms.Button
    Friend WithEvents SecondTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf OnFormLoad
        AddHandler Shown, AddressOf OnFormShown
        AddHandler FormClosing, AddressOf OnFormClosing
        AddHandler Group1Option1.CheckedChanged, AddressOf OnGroup1OptionChanged
        AddHandler Group1Option2.CheckedChanged, AddressOf OnGroup1OptionChanged
        AddHandler Group1Option3.CheckedChanged, AddressOf OnGroup1OptionChanged
        ' Each tab's buttons, by the captions they share with other forms: run, help, close.
        AddHandler Button7.Click, AddressOf HighlightCells
        AddHandler Button6.Click, AddressOf OnSettingsClick
        AddHandler Button8.Click, AddressOf OnCloseClick
        AddHandler Button2.Click, AddressOf RemoveBlankRows
        AddHandler Button1.Click, AddressOf OnCloseButtonClick
    End Sub
End Class
