' Out of the build: Button3's handler calls AutoPlayer_Main, which stands in no file under this or
' another name, and neither its callers nor its name tell what it does.
Partial Public Class ToolboxForm33
    Inherits System.Windows.Forms.Form

    Private Sub HandleRunClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call AutoPlayer_Main(Me)
    End Sub
End Class
