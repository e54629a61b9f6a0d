' Designer-generated partial window class that declares the controls of a form with two tab pages
' and their group boxes, labels, buttons, check boxes, radio buttons, numeric spinners, combo
' boxes, link labels and progress bars, plus a tooltip component. The constructor builds the
' control tree through InitializeComponent, and Dispose tears down the component container before
' the base form. Three plain fields hold an input string and two flags alongside the controls.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ExcelToolboxForm6
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base form's Dispose runs even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed objects must
            ' not be touched. _components may also be Nothing when no component was registered,
            ' hence both checks.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' The base Form releases its window handle and disposes its child controls, so the
            ' controls declared below need no separate disposal here.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in this class bind to these controls. Assigning a
    ''' new control to a field moves the handlers to the new instance.
    ''' </summary>
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents Command3 As System.Windows.Forms.Button
    Friend WithEvents Command2 As System.Windows.Forms.Button
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cBLGS As System.Windows.Forms.CheckBox
    Friend WithEvents Check3 As System.Windows.Forms.CheckBox
    Friend WithEvents Frame6 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A ToolTip is a component rather than a control, so it sits outside the form's Controls
    ''' collection.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Option1 As System.Windows.Forms.RadioButton
    Friend WithEvents Option2 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ZDBZ As System.Windows.Forms.Button
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal limited by the control's Minimum and Maximum, so using it
    ''' as an Integer index or count needs a conversion.
    ''' </summary>
    Friend WithEvents DDbth1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents DDbth2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents cCOL As System.Windows.Forms.ComboBox
    Friend WithEvents chkADD As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The TabControl shows one page at a time. Controls on the hidden page still exist and keep
    ''' their values.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents 常规分割 As System.Windows.Forms.TabPage
    Friend WithEvents 快速分割 As System.Windows.Forms.TabPage
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents KS_GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents KS_LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents KS_ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents KS_GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents KS_cCOL As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents KS_GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents KS_chkADD As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Radio buttons are mutually exclusive only within the same parent container, so this pair
    ''' forms its own choice group.
    ''' </summary>
    Friend WithEvents XlsRadio As System.Windows.Forms.RadioButton
    Friend WithEvents XlsxRadio2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents CountUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents JdLabel As System.Windows.Forms.Label
    Friend WithEvents KS_chkDotAddBT As System.Windows.Forms.CheckBox
    Friend WithEvents MhgsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents radioZDY As System.Windows.Forms.RadioButton
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents radioMR As System.Windows.Forms.RadioButton
    Friend WithEvents linkMMFS As System.Windows.Forms.LinkLabel
    Friend WithEvents KS_GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents KS_linkMMFS As System.Windows.Forms.LinkLabel
    Friend WithEvents KS_radioZDY As System.Windows.Forms.RadioButton
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents KS_radioMR As System.Windows.Forms.RadioButton
    Friend WithEvents JcymCheckBox As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Starting at an empty string rather than Nothing lets callers read or concatenate InputText
    ''' without a null check.
    ''' </summary>
    Public InputText As String = ""
    ''' <summary>
    ''' Starts False, and nothing in this class sets it.
    ''' </summary>
    Private _initialized As Boolean = False

    ''' <summary>
    ''' Declared As Object, it holds a boxed Boolean, so using it as a condition needs a conversion
    ''' from Object.
    ''' </summary>
    Private _startupFlag As Object = True
    ''' <summary>
    ''' Every control field above stays Nothing until InitializeComponent returns, so any code that
    ''' touches the controls must run after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
