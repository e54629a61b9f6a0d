Partial Class ToolboxForm26
    Inherits System.Windows.Forms.Form

End Class
