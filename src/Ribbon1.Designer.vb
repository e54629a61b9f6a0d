Partial Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents 去除两表共同行 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 按共同列合并两表 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 公式套用 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 表格比较 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 隔行列求和 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Separator1 As Microsoft.Office.Tools.Ribbon.RibbonSeparator
    Friend WithEvents FirstButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SecondButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ThirdButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents FourthButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents FifthButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SixthButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ExtraButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents FolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents MainGroup2 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents MenuButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents RibbonGroup5 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents RibbonGroup7 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents Tab6 As Microsoft.Office.Tools.Ribbon.RibbonTab
End Class
