' Declares fourteen ribbon buttons, one split button and one separator as Friend WithEvents fields
' of ToolboxRibbon, so they can be reached from anywhere in the assembly.
Imports Microsoft.Office.Tools.Ribbon
Imports System.Windows.Forms
Partial Public Class ToolboxRibbon
    Inherits RibbonBase

#Region "Windows Form 设计器生成的代码"

    ''' <summary>
    ''' With WithEvents, any handler declared with a Handles clause follows the field: assigning a
    ''' new control detaches the handler from the old one and attaches it to the new.
    ''' </summary>
    Friend WithEvents Button1 As RibbonButton
    Friend WithEvents Separator8 As RibbonSeparator
    Friend WithEvents 单色打印 As RibbonButton
    Friend WithEvents 区域文本重排 As RibbonButton
    Friend WithEvents VbaAdmin As RibbonButton
    Friend WithEvents 二维表转一维表 As RibbonButton
    Friend WithEvents ExtraButton2 As RibbonButton
    Friend WithEvents 公式助手 As RibbonButton
    Friend WithEvents 添加图片批注 As RibbonButton
    Friend WithEvents 带格式复制 As RibbonButton
    Friend WithEvents Button2 As RibbonButton
    Friend WithEvents Button3 As RibbonButton
    Friend WithEvents ColorSplitButton As RibbonSplitButton
    Friend WithEvents Button4 As RibbonButton
    Friend WithEvents Button5 As RibbonButton
    Friend WithEvents Button6 As RibbonButton
#End Region

End Class
