' Out of the build: RegExTest, the form this handler opens, is declared in no file (see README).
Partial Public Class ExcelToolboxForm17

    Private Sub OpenRegexTest(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        FormMethodRunner.Invoke(New RegExTest, FormMethodRunner.Show)
    End Sub

    ' Wiring once RegExTest exists: AddHandler ZZ_TestTool.LinkClicked
End Class
