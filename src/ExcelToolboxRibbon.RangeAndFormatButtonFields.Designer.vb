Partial Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents ToggleOption As Microsoft.Office.Tools.Ribbon.RibbonToggleButton
    Friend WithEvents SplitMenu As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents RefreshButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SettingsButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents FormatSplitButton As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents ClearButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SheetButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents RangeButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents FilterButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SortButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents MergeButton As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class
