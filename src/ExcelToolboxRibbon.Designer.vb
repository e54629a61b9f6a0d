Partial Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents Tab1 As Microsoft.Office.Tools.Ribbon.RibbonTab
    Friend WithEvents ToolsGroup As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents ButtonOne As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ButtonTwo As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ButtonThree As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents CSgroup As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents ButtonFour As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ButtonFive As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ButtonSix As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ButtonSeven As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents HZgroup As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents ButtonEight As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ButtonNine As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ButtonTen As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class
