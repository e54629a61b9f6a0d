Partial Class ToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents 批量添加替换图表标签 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 批量打印多个工作簿 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SplitButton2 As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents Separator6 As Microsoft.Office.Tools.Ribbon.RibbonSeparator
    Friend WithEvents 连接数据源改为当前文档 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 定时关机 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 从身份证号提取信息 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents VbaAdminButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 批量添加去除工作簿密码 As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class
