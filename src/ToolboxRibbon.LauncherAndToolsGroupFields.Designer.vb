Partial Public Class ToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents PrimaryButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SecondaryButton4 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ThirdButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents LauncherGroup As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents ExportButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ImportButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents HelpButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SettingsButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents RefreshButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents PrintButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SaveButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents CloseButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ToolsGroup2 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents AboutButton As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class
