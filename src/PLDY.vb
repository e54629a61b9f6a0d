' Declares a print-settings form that holds the controls for header and grid options, fit-to-width
' or fit-to-page, printer choice and an all-pages or start-to-end page range, plus a few state
' fields with preset defaults; the constructor builds the controls through InitializeComponent,
' and Dispose releases the component container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PLDY
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ShowHeaderCheckBox As CheckBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents LinkLabel2 As LinkLabel
    Friend WithEvents Button5 As Button
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Label8 As Label
    Friend WithEvents cPrint As ComboBox
    Friend WithEvents NumericUpDown2 As NumericUpDown
    Friend WithEvents Label9 As Label
    Friend WithEvents ShowGridCheckBox As CheckBox
    Friend WithEvents FitToWidthOption As RadioButton
    Friend WithEvents FitToPageOption As RadioButton
    Friend WithEvents Label10 As Label
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents PrintAllPage As RadioButton
    Friend WithEvents PrintSomePage As RadioButton
    Friend WithEvents EndPage As NumericUpDown
    Friend WithEvents Label11 As Label
    Friend WithEvents StartPage As NumericUpDown
    Friend WithEvents Label12 As Label

    Private _selectedFiles As String()
    Private _isInitialized As Boolean = False
    Private _isReady As Boolean = True
    Private _loadStep As Integer = 0
    ''' <summary>
    ''' Being Shared, this one slot is common to every PLDY instance, and Friend makes it reachable
    ''' from anywhere in the assembly.
    ''' </summary>
    Friend Shared _defaultInstance As PLDY

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit dispose, not on the finalizer
            ' path, and only when a container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Being in Finally, the base form is disposed even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
