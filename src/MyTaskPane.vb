''' <summary>
''' The add-in's task pane. Startup puts it in the pane collection; ToolboxModule keeps it and
''' mirrors its visibility on the ribbon.
''' </summary>
Public Class MyTaskPane
    Inherits UserControl
End Class
