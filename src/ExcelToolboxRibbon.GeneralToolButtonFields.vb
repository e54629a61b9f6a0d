' Declares two ribbon controls of this ribbon as WithEvents fields, so that methods with Handles
' clauses on them receive their events.
Partial Public Class ExcelToolboxRibbon

    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents GeneralToolButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SplitToolButton As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
End Class
