' Sets the _isClosing flag as soon as the form's FormClosing event fires, before the close
' completes.
Partial Public Class ImageDownloadForm
    Inherits System.Windows.Forms.Form

    Public WithEvents InfoLabel As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label

    Private Overloads Sub OnFormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Set without checking e.Cancel, and the close is never cancelled here.
        _isClosing = True
    End Sub

End Class
