' Out of the build: RegExTest, the form this handler opens, is declared in no file (see README).
Partial Public Class ComparisonToolForm

    Private Sub OpenRegExTest(ByVal a As System.Object, ByVal b As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim xx As New RegExTest
        xx.ShowDialog()


    End Sub

    ' Wiring once RegExTest exists: Handles ZZ_TestTool.LinkClicked
End Class
