Partial Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents DialogGroup As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents PrimaryButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents TertiaryButton3 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents OptionButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents InfoButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ApplyButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents CancelButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents CloseButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SaveButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ResetButton As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class
