' Declares the designer-side half of a Windows Forms form: its tab pages, input controls, radio
' buttons and progress bar, plus private fields that the form's other code shares, including an
' Excel interop range.
Imports Excel = Microsoft.Office.Interop.Excel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ToolboxForm32
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                ' The container may never have been created, so the null check keeps Dispose from
                ' failing.
                If _components IsNot Nothing Then
                    _components.Dispose()
                End If
            End If
        Finally
            ' Sitting in Finally, base disposal still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ZDY_N1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ZDY_Tseries As System.Windows.Forms.TextBox
    Friend WithEvents ZDY_Button5 As System.Windows.Forms.Button
    Friend WithEvents ZDY_R2 As System.Windows.Forms.RadioButton
    Friend WithEvents ZDY_R1 As System.Windows.Forms.RadioButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar

#Region "声明变量"
    ''' <summary>
    ''' The array has no size here and stays Nothing until assigned.
    ''' </summary>
    Dim Series() As String
    ''' <summary>
    ''' Both flags start False by default.
    ''' </summary>
    Dim _isLoaded As Boolean
    Dim _selectedRange As Excel.Range
    Dim _isClosing As Boolean
#End Region
End Class
