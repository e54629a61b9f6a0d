' Declares a designer-generated Windows Forms dialog whose controls (option check boxes, buttons,
' group boxes, a tab control, radio buttons and a numeric spinner) are held as Friend WithEvents
' fields. The constructor builds the form through InitializeComponent. Dispose releases the
' component container before the base Form disposes itself. Because the fields are WithEvents,
' handlers elsewhere in the class can bind to these controls with Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class OptionsForm3
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access lets other code in the same assembly read or set these controls directly.
    ''' WithEvents rewires any Handles-bound handlers whenever a field is reassigned.
    ''' </summary>
    Friend WithEvents PicListBox As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents GroupLB As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ItemCheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ItemCheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents ItemCheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents ItemCheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents ItemCheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents ItemCheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents ItemCheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents PrimaryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PrimaryCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SecondaryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SecondaryCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents cOnlySelection As System.Windows.Forms.CheckBox
    Friend WithEvents cOnlyVisible As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SkipHiddenCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents chkLockZHB As System.Windows.Forms.CheckBox
    Friend WithEvents OptionXS2 As System.Windows.Forms.RadioButton
    Friend WithEvents OptionXS1 As System.Windows.Forms.RadioButton
    Friend WithEvents CountUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label

    ''' <summary>
    ''' The list is created empty along with each form instance, so it is never Nothing.
    ''' </summary>
    Private _items As New List(Of System.Drawing.Printing.Margins)

    ''' <summary>
    ''' InitializeComponent must run first, because every control field stays Nothing until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees MyBase.Dispose still runs if disposing the container throws.
        Try
            ' disposing is False on the finalizer path, where managed objects must not be touched.
            ' _components may also be Nothing if no container was ever created.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
