Partial Class ToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

End Class
