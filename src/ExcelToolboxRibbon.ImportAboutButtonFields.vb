' Declares four ribbon buttons and one toggle button as Friend WithEvents fields of a
' RibbonBase-derived ribbon, so methods with Handles clauses on these fields receive their events.
Partial Public Class ExcelToolboxRibbon

    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents ActionButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton

    Friend WithEvents SecondaryButton4 As Microsoft.Office.Tools.Ribbon.RibbonButton

    Friend WithEvents ImportButton As Microsoft.Office.Tools.Ribbon.RibbonButton

    Friend WithEvents AboutButton As Microsoft.Office.Tools.Ribbon.RibbonButton

    Friend WithEvents ToggleOption2 As Microsoft.Office.Tools.Ribbon.RibbonToggleButton

End Class
