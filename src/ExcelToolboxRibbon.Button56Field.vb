' Adds a ribbon button field to the partial ExcelToolboxRibbon class.
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    ''' <summary>
    ''' WithEvents lets methods handle its events through Handles clauses.
    ''' </summary>
    Friend WithEvents Button56 As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class
