' Out of the build (README names it): the piece of ToolboxForm36 whose target stands in no file
' under any name. Moved from ToolboxForm36.vb unchanged.
Partial Public Class ToolboxForm36

    ' From Sub New, before InitializeComponent: LoadSettings stands in no file.
    Private Sub LoadSettingsBeforeLayout()
        ' Runs before InitializeComponent, while every control field declared below is still
        ' Nothing, so nothing done here may read or write a control.
        LoadSettings()
    End Sub

End Class
