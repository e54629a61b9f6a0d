Partial Class ToolboxForm35
    Inherits System.Windows.Forms.Form

End Class
