''' <summary>
''' The progress window (进度) that the merge tools show while they work: its callers set
''' Label2 (the workbook or item in hand) and JD2 (the sheet or step), and Show, TopMost and Close
''' it. Declared in no file; written from its callers.
''' </summary>
Public Class 进度
    Inherits System.Windows.Forms.Form

    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents JD2 As System.Windows.Forms.Label

    Public Sub New()
        Label2 = New Label With {.Location = New Point(12, 12), .AutoSize = True}
        JD2 = New Label With {.Location = New Point(12, 36), .AutoSize = True}
        Controls.Add(Label2)
        Controls.Add(JD2)
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        StartPosition = FormStartPosition.CenterScreen
        ShowInTaskbar = False
        ClientSize = New Size(360, 64)
    End Sub
End Class
