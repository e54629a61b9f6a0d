Partial Class ExcelToolsRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase
End Class
