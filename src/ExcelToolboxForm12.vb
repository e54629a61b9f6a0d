' Partial Windows Forms dialog that declares its designer controls, an Excel worksheet reference
' and two flags, along with construction and disposal. The constructor builds the designer
' controls before running InitUI, and Dispose releases the component container before the base
' form.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Convert

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ExcelToolboxForm12
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents makes any Handles clauses bind to whichever control instance the field currently
    ''' holds.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioOnly As System.Windows.Forms.RadioButton
    Friend WithEvents RadioFold As System.Windows.Forms.RadioButton
    Friend WithEvents Radiofiles As System.Windows.Forms.RadioButton
    Friend WithEvents CreateLogCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents RowsUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents ColumnsUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents HeaderCheck As System.Windows.Forms.CheckBox
    Friend WithEvents StartRowUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Button6 As System.Windows.Forms.Button

    Dim _excelSheet As Excel.Worksheet
    Dim _skipInit As Boolean = True
    Dim _closeRequested As Boolean = False
    ''' <summary>
    ''' Shared, so every piece of code reads the same reference no matter which form instance
    ''' exists.
    ''' </summary>
    Friend Shared Instance As ExcelToolboxForm12

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Runs after InitializeComponent, so every control field is already created when it
        ' executes.
        InitUI()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True), and
            ' only if it was created.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is still disposed when disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
