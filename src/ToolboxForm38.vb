' Declares the controls, state fields, constructor and disposal for a form whose check boxes,
' labels, buttons, combo box and one group of radio buttons sit on a tab control with two pages.
' The constructor builds every control through InitializeComponent, and Dispose releases the
' designer component container before handing off to the base form.
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ToolboxForm38
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Every WithEvents field stays Nothing until InitializeComponent assigns it, and any handler
    ''' bound with Handles attaches only at that assignment.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents 功能区 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents 显示设置 As System.Windows.Forms.TabPage
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents grpGJX As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents grpQT As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents GrpXS As Windows.Forms.GroupBox
    Friend WithEvents ChkZTBL As Windows.Forms.CheckBox
    Friend WithEvents Label11 As Windows.Forms.Label
    Friend WithEvents LinkLabel2 As Windows.Forms.LinkLabel
    Friend WithEvents Label12 As Windows.Forms.Label
    Friend WithEvents Button8 As Windows.Forms.Button
    Friend WithEvents ComboBox2 As Windows.Forms.ComboBox
    Friend WithEvents CheckBox19 As Windows.Forms.CheckBox
    Friend WithEvents Button9 As Windows.Forms.Button
    Friend WithEvents CheckBox20 As Windows.Forms.CheckBox
    Friend WithEvents SF_group As Windows.Forms.GroupBox
    Friend WithEvents SF1 As Windows.Forms.RadioButton
    Friend WithEvents Label13 As Windows.Forms.Label
    Friend WithEvents SF3 As Windows.Forms.RadioButton
    Friend WithEvents SF2 As Windows.Forms.RadioButton
    Friend WithEvents Button10 As System.Windows.Forms.Button

    Dim rb As ExcelToolboxRibbon
    ''' <summary>
    ''' Both load flags start True and the pending-shortcut flag starts False, so code that reads
    ''' them before anything changes them sees a loaded state with nothing pending.
    ''' </summary>
    Private _settingsLoaded As Boolean = True
    Private _shortcutsPending As Boolean = False
    Dim _isLoaded As Boolean = True
    Dim _pageIndex As Integer = 0
    Private Shared _defaultInstance As ToolboxForm38

    ''' <summary>
    ''' InitializeComponent must run first, so any setup that touches the controls belongs after it.
    ''' </summary>
    Public Sub New() '构造函数

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form dispose even if releasing the components throws.
        Try
            ' disposing is False when the call comes from the finalizer, and managed components
            ' must not be touched then; components is Nothing when the designer added none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
