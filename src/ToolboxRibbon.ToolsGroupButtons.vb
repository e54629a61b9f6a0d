' Holds ToolboxRibbon's ribbon controls, a ribbon built on RibbonBase, as Friend WithEvents
' fields. Because they are WithEvents, any method in the class with a Handles clause naming a
' field is attached to that control's events whenever the field is assigned.
Partial Class ToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    ''' <summary>
    ''' Toggle buttons keep a Checked state between clicks, unlike the plain RibbonButton fields.
    ''' </summary>
    Friend WithEvents MainToggleButton As Microsoft.Office.Tools.Ribbon.RibbonToggleButton
    Friend WithEvents ActionButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SecondaryToggleButton As Microsoft.Office.Tools.Ribbon.RibbonToggleButton
    ''' <summary>
    ''' A RibbonSplitButton combines its own click action with a drop-down list of items.
    ''' </summary>
    Friend WithEvents PrimarySplitButton As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents PrimaryActionButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SecondaryActionButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents TertiaryActionButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ExtraActionButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents MenuSplitButton As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents MBTY As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents MenuExtraButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    ''' <summary>
    ''' A RibbonGroup is the labelled container that holds controls on a ribbon tab.
    ''' </summary>
    Friend WithEvents ToolsGroup3 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents QuickToolButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents QuickActionButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents QuickSplitButton As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents HelpButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents WebButton As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class
