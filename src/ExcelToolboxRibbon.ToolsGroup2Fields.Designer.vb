Partial Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents QuickToggleButton As Microsoft.Office.Tools.Ribbon.RibbonToggleButton
    Friend WithEvents PrimaryButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SecondaryToggleButton As Microsoft.Office.Tools.Ribbon.RibbonToggleButton
    Friend WithEvents MainSplitButton As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents SecondaryButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents TertiaryButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents VbaButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ExtraButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents MenuSplitButton As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents MBTY As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents MenuActionButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ToolsGroup2 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents ToolsButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ToolsActionButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ToolsSplitButton As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents ShortcutButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents WorkbookButton As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class
