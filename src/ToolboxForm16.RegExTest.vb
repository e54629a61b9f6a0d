' Out of the build: RegExTest, the form this handler opens, is declared in no file (see README).
Partial Public Class ToolboxForm16

    Private Sub OpenRegExTestForm(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Dim frm As New RegExTest()
        frm.Text = ""
        frm.Show()
    End Sub

    ' Wiring once RegExTest exists: Handles LinkLabel32.LinkClicked
End Class
