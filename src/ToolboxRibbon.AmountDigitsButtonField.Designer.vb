Partial Class ToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents 逐格填写金额数字 As Microsoft.Office.Tools.Ribbon.RibbonButton

End Class
