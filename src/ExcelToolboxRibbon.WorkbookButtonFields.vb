' Declares button fields for a partial ribbon class; because each is WithEvents, handlers in the
' class can bind to their events through Handles clauses.
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon

    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

#Region "按钮"
    ''' <summary>
    ''' Friend scope lets any code in the same assembly reach these buttons, not just the ribbon
    ''' class.
    ''' </summary>
    Friend WithEvents Button41 As RibbonButton
    Friend WithEvents Button43 As RibbonButton
    Friend WithEvents Button44 As RibbonButton
    Friend WithEvents 重组工作簿 As RibbonButton
    Friend WithEvents Button46 As RibbonButton
    Friend WithEvents Button47 As RibbonButton
    Friend WithEvents Button48 As RibbonButton
    Friend WithEvents Button49 As RibbonButton
    Friend WithEvents Button50 As RibbonButton
    Friend WithEvents Button51 As RibbonButton
    Friend WithEvents Button52 As RibbonButton
    Friend WithEvents Button53 As RibbonButton
    Friend WithEvents Button54 As RibbonButton
    Friend WithEvents Button55 As RibbonButton
#End Region

End Class
