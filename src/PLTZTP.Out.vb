' Out of the build: PLTZTP's wiring to its Load (PLTZTP_Load, which reads its saved settings and
' clears `updating`) and to its two jobs (OnButton1Click, OnButton2Click); none of the three stands
' in any file under this or another name (README).
Partial Public Class PLTZTP

    Private Sub WireMissingHandlers()
        AddHandler Me.Load, AddressOf PLTZTP_Load
        AddHandler Button1.Click, AddressOf OnButton1Click
        ' Button2's DialogResult is Cancel, so a form shown with ShowDialog closes after the click.
        AddHandler Button2.Click, AddressOf OnButton2Click
    End Sub

End Class
