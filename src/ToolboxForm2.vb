' Declares a Windows Forms dialog whose controls are split across four tab pages: inserting blank
' rows, category rows, category fill and inserting blank columns. Each tab has its own labels and
' buttons, and two tabs also have a combo box. The constructor builds the controls through
' InitializeComponent. Dispose releases the designer's component container before the base form
' cleans up.
Imports Microsoft.Office.Interop

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ToolboxForm2
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the partial class bind to these controls with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents _toolTip As System.Windows.Forms.ToolTip
    Friend WithEvents _exitButton As System.Windows.Forms.Button
    Friend WithEvents _confirmButton As System.Windows.Forms.Button
    Friend WithEvents _jghLabel4 As System.Windows.Forms.Label
    Friend WithEvents _jghLabel2 As System.Windows.Forms.Label
    Friend WithEvents _jghLabel1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents _insertBlankRowTab As System.Windows.Forms.TabPage
    Friend WithEvents _categoryRowTab As System.Windows.Forms.TabPage
    Friend WithEvents _categoryFillTab As System.Windows.Forms.TabPage
    Friend WithEvents _flLabel6 As System.Windows.Forms.Label
    Friend WithEvents _flLabel7 As System.Windows.Forms.Label
    Friend WithEvents _flExitButton As System.Windows.Forms.Button
    Friend WithEvents _flConfirmButton As System.Windows.Forms.Button
    Friend WithEvents _flSampleButton As System.Windows.Forms.Button
    Friend WithEvents _label3 As System.Windows.Forms.Label
    Friend WithEvents _flLabel9 As System.Windows.Forms.Label
    Friend WithEvents _flLabel8 As System.Windows.Forms.Label
    Friend WithEvents _bcLabel10 As System.Windows.Forms.Label
    Friend WithEvents _bcLabel11 As System.Windows.Forms.Label
    Friend WithEvents _bcLabel12 As System.Windows.Forms.Label
    Friend WithEvents _bcLabel13 As System.Windows.Forms.Label
    Friend WithEvents _bcSampleButton As System.Windows.Forms.Button
    Friend WithEvents _bcExitButton As System.Windows.Forms.Button
    Friend WithEvents _bcConfirmButton As System.Windows.Forms.Button
    Friend WithEvents _bcLabel14 As System.Windows.Forms.Label
    Friend WithEvents _bcLabel15 As System.Windows.Forms.Label
    Friend WithEvents _bcLabel16 As System.Windows.Forms.Label
    Friend WithEvents _flCategoryCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _bcCategoryCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _jghSampleButton As System.Windows.Forms.Button
    Friend WithEvents _insertBlankColumnTab As System.Windows.Forms.TabPage
    Friend WithEvents _klSampleButton As System.Windows.Forms.Button

    Private _initState As Integer
    ''' <summary>
    ''' Starts as a boxed Boolean True, but being Object it can later hold any type.
    ''' </summary>
    Private _stateValue As Object = True
    ''' <summary>
    ''' Shared, so one reference is held for the whole application no matter how many forms are
    ''' created.
    ''' </summary>
    Friend Shared Instance As ToolboxForm2
#Region "导航"


    ''' <summary>
    ''' InitializeComponent must run first so the WithEvents fields are assigned before any handler
    ''' can fire.
    ''' </summary>
    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

    End Sub



#End Region

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form dispose even if disposing the container throws.
        Try
            ' When disposing is False (the finalizer path), managed components are left alone; a
            ' Nothing container is skipped.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
