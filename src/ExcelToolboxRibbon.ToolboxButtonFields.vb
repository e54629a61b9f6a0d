Imports Microsoft.Office.Tools.Ribbon
Imports Microsoft.Office.Tools.Excel
Imports Word = Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Management
Partial Public Class ExcelToolboxRibbon

    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase


    ''' <summary>
    ''' WithEvents makes any Handles clause for this button attach automatically, and assigning a
    ''' new button to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents ToolboxButtonFive As Microsoft.Office.Tools.Ribbon.RibbonButton
    ''' <summary>
    ''' Friend lets other code in this assembly reach the button; it stays Nothing until assigned.
    ''' </summary>
    Friend WithEvents ToolboxButtonSeven As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class
