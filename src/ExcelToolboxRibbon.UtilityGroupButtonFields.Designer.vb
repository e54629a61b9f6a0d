Partial Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents 从身份证号提取信息 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 单色打印 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Separator8 As Microsoft.Office.Tools.Ribbon.RibbonSeparator
    Friend WithEvents Button1 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 区域文本重排 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents VbaAdminButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 二维表转一维表 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ActionButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 公式助手 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 添加图片批注 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 带格式复制 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button3 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SplitMenuButton As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents Button4 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button5 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button6 As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class
