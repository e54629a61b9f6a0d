Partial Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents VBAdm As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents HJJ As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents CS_GD As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
End Class
