' Declares ribbon control fields for this partial ribbon class, which derives from RibbonBase.
' Each field is Friend WithEvents, so any handler in the class with a Handles clause on a field is
' wired to it automatically, and assigning a new control to the field moves that wiring.
Partial Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    ''' <summary>
    ''' Each field stays Nothing until a control is assigned, and no handler fires before then.
    ''' </summary>
    Friend WithEvents bReadVBA As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 不改变引用复制公式 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 跨表提取行 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button17 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button20 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button21 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button22 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button23 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents QrCodeButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents WsjtButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    ''' <summary>
    ''' This is the only split button among these fields; unlike the RibbonButton fields, it can
    ''' hold its own menu of items.
    ''' </summary>
    Friend WithEvents SplitButton3 As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents Button24 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button25 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 选区存储为图片 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button27 As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class
