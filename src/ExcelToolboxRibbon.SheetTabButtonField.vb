Imports Microsoft.Office.Tools.Ribbon
Imports Microsoft.VisualBasic.FileIO

Partial Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    ''' <summary>
    ''' WithEvents lets methods declared with Handles SheetTabButton.Click respond to this ribbon
    ''' button's clicks.
    ''' </summary>
    Friend WithEvents SheetTabButton As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class
