' Declares the ribbon's controls as WithEvents fields of a partial class deriving from RibbonBase,
' so methods elsewhere in the class can attach to their events with Handles clauses; twelve
' buttons and two groups are held here.
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents FirstButton As RibbonButton
    Friend WithEvents SecondButton As RibbonButton
    Friend WithEvents ThirdButton As RibbonButton
    Friend WithEvents MainGroup As RibbonGroup
    Friend WithEvents FourthButton As RibbonButton
    Friend WithEvents FifthButton As RibbonButton
    Friend WithEvents SixthButton As RibbonButton
    Friend WithEvents SeventhButton As RibbonButton
    Friend WithEvents EighthButton As RibbonButton
    Friend WithEvents NinthButton As RibbonButton
    Friend WithEvents TenthButton As RibbonButton
    Friend WithEvents EleventhButton As RibbonButton
    ''' <summary>
    ''' Nothing here assigns these fields, so each stays Nothing until it is set.
    ''' </summary>
    Friend WithEvents SecondGroup As RibbonGroup
    Friend WithEvents TwelfthButton As RibbonButton
End Class
