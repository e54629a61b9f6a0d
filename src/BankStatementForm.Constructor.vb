Partial Public Class BankStatementForm
    ''' <summary>Builds the form's controls (InitializeComponent in the designer file).</summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
