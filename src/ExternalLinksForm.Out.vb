' Out of the build (README names it): the piece of ExternalLinksForm whose target stands in no
' file under any name. Moved from ExternalLinksForm.vb unchanged.
Partial Public Class ExternalLinksForm

    ' From Sub New: OnRunClick, the run of 转换外部引用 over the chosen range, stands in no file.
    Private Sub WireMissingHandlers()
        AddHandler Button1.Click, AddressOf OnRunClick
    End Sub

End Class
