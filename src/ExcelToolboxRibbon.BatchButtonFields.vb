' Declares part of the Excel toolbox ribbon class as a set of ribbon buttons and two toggle
' buttons, each held as a WithEvents field so that methods of the class can attach to its events
' through Handles clauses.
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    ''' <summary>
    ''' Friend access makes each control reachable from any code in the same assembly, not only from
    ''' this class.
    ''' </summary>
    Friend WithEvents Button38 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents bPLDY As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button40 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents BatchButtonTwo As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 批量去除受保护的视图 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button42 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents BatchButtonThree As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents bPLDYword As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button45 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 统一加减乘除 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button16 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button39 As Microsoft.Office.Tools.Ribbon.RibbonButton
    ''' <summary>
    ''' Toggle buttons, unlike the plain buttons above, keep a Checked state between clicks.
    ''' </summary>
    Friend WithEvents Mtab As Microsoft.Office.Tools.Ribbon.RibbonToggleButton
    Friend WithEvents ToggleQuickButton As Microsoft.Office.Tools.Ribbon.RibbonToggleButton
End Class
