''' <summary>
''' The version notice the merge tool shows before it copies (declared in no file; written from
''' its one caller, `New VersionWarningForm().Show()`). No file gives its note, so its label is empty.
''' </summary>
Public Class VersionWarningForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Controls.Add(New Label With {.Location = New Point(12, 12), .AutoSize = True})
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(260, 40)
    End Sub
End Class
