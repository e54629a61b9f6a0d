' Adds ribbon controls to the ToolboxRibbon class, merged with its other partial declarations.
' Each control is a WithEvents field, so any method of the class can attach to its events through
' a Handles clause. Friend access lets other code in the same assembly reach the controls.
Partial Public Class ToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents Button38 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents bPLDY As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button40 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents CellActionButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 批量去除受保护的视图 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button42 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents TableActionButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents bPLDYword As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button45 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 统一加减乘除 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button16 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button39 As Microsoft.Office.Tools.Ribbon.RibbonButton
    ''' <summary>
    ''' Unlike the plain buttons above, these two toggle buttons keep a Checked state between
    ''' clicks.
    ''' </summary>
    Friend WithEvents Mtab As Microsoft.Office.Tools.Ribbon.RibbonToggleButton
    Friend WithEvents QuoteToggleButton As Microsoft.Office.Tools.Ribbon.RibbonToggleButton
    Friend WithEvents Button41 As Microsoft.Office.Tools.Ribbon.RibbonButton

End Class
