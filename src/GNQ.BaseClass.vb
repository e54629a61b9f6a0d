Partial Class GNQ
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

End Class
