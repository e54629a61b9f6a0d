Partial Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents MainButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SecondaryButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents TertiaryButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Gallery1 As Microsoft.Office.Tools.Ribbon.RibbonGallery
    Friend WithEvents ThemeGallery As Microsoft.Office.Tools.Ribbon.RibbonGallery
    Friend WithEvents 单表汇总 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 套表汇总 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 分类汇总 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SplitButton1 As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents ExtraButtonOne As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ExtraButtonTwo As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 超级合并单元格 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 撤销合并单元格 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 自动填充小计公式 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 提取两表共同行 As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class
