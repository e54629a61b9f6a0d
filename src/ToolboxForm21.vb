' Declares the form's controls plus an Excel worksheet reference, a text field, an untyped field
' and one shared form reference.
Imports Microsoft.Office.Interop
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ToolboxForm21
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers declared with Handles on these controls receive their events
    ''' whenever the field is assigned.
    ''' </summary>
    Friend WithEvents RowCountSpinner As System.Windows.Forms.NumericUpDown
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage15 As System.Windows.Forms.TabPage
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents ML_QYbutton As System.Windows.Forms.Button
    Friend WithEvents QYbutton As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents ScdCheckBox As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Excel resolves through the Microsoft.Office.Interop import.
    ''' </summary>
    Dim _worksheet As Excel.Worksheet
    Dim _pendingText As String
    Dim _cachedState As Object
    ''' <summary>
    ''' Shared, so one reference serves the whole class.
    ''' </summary>
    Friend Shared Instance As ToolboxForm21
End Class
