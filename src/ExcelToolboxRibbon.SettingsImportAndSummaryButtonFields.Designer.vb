Partial Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents RunButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents GeneralButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ExportButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents FormatButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SortButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents FilterButton3 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents MergeButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SplitButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents PasteButton As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class
