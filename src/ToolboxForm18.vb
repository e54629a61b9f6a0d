<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ToolboxForm18
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _componentContainer As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls, and assigning a new control to a
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents _firstButton As System.Windows.Forms.Button
    Friend WithEvents _secondButton As System.Windows.Forms.Button
    Friend WithEvents _thirdButton As System.Windows.Forms.Button
    Friend WithEvents _itemListBox As System.Windows.Forms.ListBox
    Friend WithEvents _firstLabel As System.Windows.Forms.Label
    Friend WithEvents _firstNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents _secondLabel As System.Windows.Forms.Label
    Friend WithEvents _thirdLabel As System.Windows.Forms.Label
    Friend WithEvents _tenthButton As System.Windows.Forms.Button
    Friend WithEvents _ninthButton As System.Windows.Forms.Button
    Friend WithEvents _fifthButton As System.Windows.Forms.Button
    Friend WithEvents _hintToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents _fourthLabel As System.Windows.Forms.Label
    Friend WithEvents _fifthLabel As System.Windows.Forms.Label
    Friend WithEvents _firstComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _secondComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _firstGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _secondGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _auxButton As System.Windows.Forms.Button
    Friend WithEvents _helpHintLabel As System.Windows.Forms.Label
    Friend WithEvents _sixthLabel As System.Windows.Forms.Label
    Friend WithEvents _mainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents _firstTabPage As System.Windows.Forms.TabPage
    Friend WithEvents _secondTabPage As System.Windows.Forms.TabPage
    Friend WithEvents _ninthLabel As System.Windows.Forms.Label
    Friend WithEvents _tenthLabel As System.Windows.Forms.Label
    Friend WithEvents _eleventhLabel As System.Windows.Forms.Label
    Friend WithEvents _twelfthLabel As System.Windows.Forms.Label
    Friend WithEvents _fourteenthLabel As System.Windows.Forms.Label
    Friend WithEvents _thirteenthLabel As System.Windows.Forms.Label
    Friend WithEvents _firstLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents _firstProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents _printComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _eighthLabel As System.Windows.Forms.Label
    Friend WithEvents _thirdGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _firstCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _secondCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _logoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _button6Control As System.Windows.Forms.Button
    Friend WithEvents _pdfButton As System.Windows.Forms.Button
    Friend WithEvents _linkLabel2Control As System.Windows.Forms.LinkLabel
    Friend WithEvents _linkLabel7Control As System.Windows.Forms.LinkLabel
    Friend WithEvents _linkLabel6Control As System.Windows.Forms.LinkLabel
    Friend WithEvents _fifthLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents _fourthLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents _linkLabel3Control As System.Windows.Forms.LinkLabel
    Friend WithEvents _label7Control As System.Windows.Forms.Label

    ''' <summary>
    ''' This flag starts True and the close flag starts False on every new form.
    ''' </summary>
    Private _isSetupComplete As Boolean = True
    Private _closeRequested As Boolean = False
    ''' <summary>
    ''' Shared means one value serves every ToolboxForm18, and it starts as Nothing.
    ''' </summary>
    Private Shared _defaultInstance As ToolboxForm18

    ''' <summary>
    ''' Keep InitializeComponent first, because any code that reads the control fields must run
    ''' after it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base Dispose still runs if disposing the container throws.
        Try
            ' Managed objects are touched only when disposing is True; a finalizer call passes
            ' False and may find them already finalized.
            If disposing Then
                ' The container may never have been created, so it is checked for Nothing before
                ' use.
                If Not (_componentContainer Is Nothing) Then
                    _componentContainer.Dispose()
                End If
            End If
        Finally
            ' The base Dispose disposes the child controls and releases the window handle.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
