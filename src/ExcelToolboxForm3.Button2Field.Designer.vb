Partial Class ExcelToolboxForm3
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
