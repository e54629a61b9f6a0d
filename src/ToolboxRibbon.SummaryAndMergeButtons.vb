' Declares the ribbon's buttons, galleries and split button as WithEvents fields of a ribbon
' class, so any method with a Handles clause on one of these fields is wired to that control's
' events when the field is assigned.
Partial Public Class ToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    ''' <summary>
    ''' Assigning a new control to a WithEvents field detaches handlers from the previous control
    ''' and attaches them to the new one.
    ''' </summary>
    Friend WithEvents MainButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SecondaryButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents TertiaryButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Gallery1 As Microsoft.Office.Tools.Ribbon.RibbonGallery
    Friend WithEvents ThumbnailGallery As Microsoft.Office.Tools.Ribbon.RibbonGallery
    Friend WithEvents 单表汇总 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 套表汇总 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 分类汇总 As Microsoft.Office.Tools.Ribbon.RibbonButton
    ''' <summary>
    ''' A split button offers its own click action plus a dropdown of further items.
    ''' </summary>
    Friend WithEvents SplitButton1 As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents ExtraButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ExtraDataButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 超级合并单元格 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 撤销合并单元格 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 自动填充小计公式 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 提取两表共同行 As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class
