Partial Class MainForm2
    Inherits System.Windows.Forms.Form

End Class
