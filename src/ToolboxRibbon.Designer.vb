Partial Public Class ToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents Tab1 As Microsoft.Office.Tools.Ribbon.RibbonTab
    Friend WithEvents ToolsGroup As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents PrimaryButton3 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SecondaryButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents TertiaryButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents CSgroup As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents RunButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ListButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents PrintButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents TableButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents HZgroup As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents SortButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents WrapButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents BorderButton As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class
