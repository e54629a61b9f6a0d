' A Windows Forms dialog that declares its controls as fields: three text box and button pairs,
' three radio buttons, two numeric spinners on a tab control, a progress bar, and several labels
' and buttons. It also holds a busy flag, which the closing handler sets.
Partial Class VlookupDialog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These fields are declared WithEvents so that methods with Handles clauses can bind to the
    ''' controls. Assigning a new instance to one of these fields moves those handlers to the new
    ''' instance.
    ''' </summary>
    Friend WithEvents Label1 As Label
    Friend WithEvents txtR1 As TextBox
    Friend WithEvents btnR1 As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents txtR2 As TextBox
    Friend WithEvents btnR2 As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents Label3 As Label
    Friend WithEvents txtR3 As TextBox
    Friend WithEvents btnR3 As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents Label17 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents N2 As NumericUpDown
    Friend WithEvents Label14 As Label
    Friend WithEvents N1 As NumericUpDown
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TVR As TextBox
    Friend WithEvents PageTwoButton As Button

    ''' <summary>
    ''' As a Boolean field this starts as False, and the only write in this code sets it to True.
    ''' </summary>
    Private _isBusy As Boolean

    ''' <summary>
    ''' This sets the flag without touching e, so e.Cancel keeps the value it was passed with and
    ''' this method does not stop the close.
    ''' </summary>
    Private Sub HandleFormClosing(sender As Object, e As FormClosingEventArgs)
        _isBusy = True
    End Sub
End Class
