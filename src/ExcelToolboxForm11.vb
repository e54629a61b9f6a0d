Imports System.Drawing.Drawing2D, System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ExcelToolboxForm11
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these fields, and assigning a different control to a
    ''' field moves its handlers to that control.
    ''' </summary>
    Friend WithEvents FirstGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Command113Button As System.Windows.Forms.Button
    Friend WithEvents Command111Button As System.Windows.Forms.Button
    Friend WithEvents Command110Button As System.Windows.Forms.Button
    Friend WithEvents Command109Button As System.Windows.Forms.Button
    Friend WithEvents Command103Button As System.Windows.Forms.Button
    Friend WithEvents Command102Button As System.Windows.Forms.Button
    Friend WithEvents Command101Button As System.Windows.Forms.Button
    Friend WithEvents Command100Button As System.Windows.Forms.Button
    Friend WithEvents Command84Button As System.Windows.Forms.Button
    Friend WithEvents Command83Button As System.Windows.Forms.Button
    Friend WithEvents Command81Button As System.Windows.Forms.Button
    Friend WithEvents Command50Button As System.Windows.Forms.Button
    Friend WithEvents Command49Button As System.Windows.Forms.Button
    Friend WithEvents Command48Button As System.Windows.Forms.Button
    Friend WithEvents Command46Button As System.Windows.Forms.Button
    Friend WithEvents Command45Button As System.Windows.Forms.Button
    Friend WithEvents Command43Button As System.Windows.Forms.Button
    Friend WithEvents Command42Button As System.Windows.Forms.Button
    Friend WithEvents FormatOption3Radio As System.Windows.Forms.RadioButton
    Friend WithEvents FormatOption2Radio As System.Windows.Forms.RadioButton
    Friend WithEvents FormatOption1Radio As System.Windows.Forms.RadioButton
    Friend WithEvents Button92 As System.Windows.Forms.Button
    Friend WithEvents Button102 As System.Windows.Forms.Button
    Friend WithEvents Button112 As System.Windows.Forms.Button
    Friend WithEvents Button122 As System.Windows.Forms.Button
    Friend WithEvents Button132 As System.Windows.Forms.Button
    Friend WithEvents Button142 As System.Windows.Forms.Button
    Friend WithEvents Label311 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents FormulaTab As System.Windows.Forms.TabPage
    Friend WithEvents Button152 As System.Windows.Forms.Button
    Friend WithEvents Command47Button As System.Windows.Forms.Button

    Dim _isInitialized As Boolean
    Public THpzSource, THpzObject As String
    Sub New()
        ' The flag is set before InitializeComponent, so any event handler that runs while the
        ' controls are being built already sees True.
        _isInitialized = True

        ' 此调用是设计器所必需的。
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Shared, so one slot serves every instance of this form; assigning a new window here replaces
    ''' the previous reference.
    ''' </summary>
    Friend Shared ActiveInstance As ExcelToolboxForm11

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form still releases its handle and child controls even
        ' if disposing the container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed components are
            ' left alone; components can also be Nothing if the designer created nothing that
            ' needs the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
