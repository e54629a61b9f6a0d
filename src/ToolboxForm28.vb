' A Windows Forms dialog that declares its option controls as WithEvents fields so event handlers
' can attach through Handles clauses. When the form loads, it passes itself and the window
' returned by ExcelTools.ExcelHelper.GetOwnerForm to WindowOwnerHelper.Invoke, and then sets its
' initialization flag to False. Clicking Button2 closes the dialog.
Imports Microsoft.Office.Interop
Partial Public Class ToolboxForm28
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents WorkbookOption As System.Windows.Forms.RadioButton
    Friend WithEvents RangeOption As System.Windows.Forms.RadioButton
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents ClearFormatCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ExcludeSheetsCheck As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents SortCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboYS As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents YearCheck As System.Windows.Forms.CheckBox
    Friend WithEvents YearOptionThree As System.Windows.Forms.RadioButton
    Friend WithEvents YearOptionOne As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label

    ''' <summary>
    ''' Set to False on every Load, after the owner call has finished.
    ''' </summary>
    Private _isInitialized As Boolean

    ''' <summary>
    ''' InitializeComponent must run first, because the WithEvents fields only hook up their Handles
    ''' clauses once they are assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub HandleFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim currentForm As ToolboxForm28 = Me
        Dim hostForm As System.Windows.Forms.Form = Me
        ' The same form is passed twice: once as its own type, and once as a plain Form so that
        ' GetOwnerForm can pick the owner window for it.
        WindowOwnerHelper.Invoke(currentForm, ExcelTools.ExcelHelper.GetOwnerForm(hostForm), WindowOwnerHelper.Owner)
        _isInitialized = False
    End Sub

    ''' <summary>
    ''' Closing here raises the normal FormClosing and FormClosed events.
    ''' </summary>
    Private Sub CloseForm(sender As Object, e As EventArgs) Handles Button2.Click

        Me.Close()

    End Sub
End Class
