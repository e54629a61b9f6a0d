Imports Microsoft.VisualStudio.Tools.Applications.Runtime

Partial Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents SecondaryButton3 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents PrimarySplitButton As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents SenaryButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SeptenaryButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents OctonaryButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents NonaryButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SecondarySplitButton As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents UtilityButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents FinalButton As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class
