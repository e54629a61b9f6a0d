Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents MergeSplitButton As RibbonSplitButton
    Friend WithEvents MergeCellsButton As RibbonButton
    Friend WithEvents QuickSortButton As RibbonButton
    Friend WithEvents QuickFilterButton As RibbonButton
    Friend WithEvents QuickSplitButton As RibbonSplitButton
    Friend WithEvents HeaderButton As RibbonButton
    Friend WithEvents HeaderSearchButton As RibbonButton
End Class
