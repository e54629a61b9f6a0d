Partial Class ToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents SecondActionButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ToolsButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ClickActionButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents AsciiButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ConvertButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Separator2 As Microsoft.Office.Tools.Ribbon.RibbonSeparator
    Friend WithEvents ShareSplitButton As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents PreviewButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents PrintPreviewButton As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class
