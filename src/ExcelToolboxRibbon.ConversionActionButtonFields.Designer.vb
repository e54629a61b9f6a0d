Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents FirstActionButton As RibbonButton
    Friend WithEvents SecondActionButton As RibbonButton
    Friend WithEvents ThirdActionButton As RibbonButton
    Friend WithEvents FourthActionButton As RibbonButton
End Class
