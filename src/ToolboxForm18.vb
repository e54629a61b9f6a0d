' Designer-generated declaration half of a Windows Forms form. It holds the form's buttons, lists,
' combo boxes, labels, tab pages, preview picture and progress bar as WithEvents fields, and a
' component container that is released when the form is disposed. The constructor builds the
' controls through InitializeComponent, and Dispose tears down the container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ToolboxForm18
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _componentContainer As System.ComponentModel.IContainer

    ''' <summary>
    ''' Being declared WithEvents lets handler methods bind to these controls with Handles clauses.
    ''' Each field stays Nothing until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bDY As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents cPrint As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BHtip As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PreviewPicture As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label

    ''' <summary>
    ''' Field initializers run before the constructor body, so these flags already hold True and
    ''' False when InitializeComponent runs.
    ''' </summary>
    Private _isSetupComplete As Boolean = True
    Private _closeRequested As Boolean = False
    ''' <summary>
    ''' Shared, so a single slot serves the whole class rather than one per form instance.
    ''' </summary>
    Private Shared _defaultInstance As ToolboxForm18

    ''' <summary>
    ''' InitializeComponent runs first, so the control fields exist before any other code on the
    ''' form touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the container throws, so
        ' the form's own resources are still released.
        Try
            ' Managed components are touched only on an explicit Dispose. When called from a
            ' finalizer, disposing is False and they may already be collected.
            If disposing Then
                ' The container can be Nothing if no component needing it was ever added.
                If Not (_componentContainer Is Nothing) Then
                    _componentContainer.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
