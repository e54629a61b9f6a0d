Partial Public Class PLSCword

    ''' <summary>Wired in Sub New: the window belongs to Excel's, and it opens with its inputs enabled
    ''' and the progress bar hidden until a run starts.</summary>
    Private Sub PLSCword_Load(sender As Object, e As EventArgs)
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
        ControlsTurnON(False)
    End Sub
End Class
