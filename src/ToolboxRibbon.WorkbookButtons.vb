' Declares eight ribbon buttons on a partial ribbon class; WithEvents lets methods with Handles
' clauses receive their events.
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ToolboxRibbon
    Inherits RibbonBase

    ''' <summary>
    ''' Friend scope exposes each button throughout the assembly.
    ''' </summary>
    Friend WithEvents Button43 As RibbonButton
    Friend WithEvents Button44 As RibbonButton
    Friend WithEvents 重组工作簿 As RibbonButton
    Friend WithEvents Button46 As RibbonButton
    Friend WithEvents Button47 As RibbonButton
    Friend WithEvents Button48 As RibbonButton
    Friend WithEvents Button49 As RibbonButton
    Friend WithEvents Button50 As RibbonButton
End Class
