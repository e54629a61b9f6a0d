Imports Microsoft.Office.Tools.Ribbon
Partial Public Class ExcelToolboxRibbon
    Inherits RibbonBase

    ''' <summary>
    ''' WithEvents lets methods attach through Handles clauses, and assigning a new object to any of
    ''' these fields moves those handlers onto it.
    ''' </summary>
    Friend WithEvents SrButton As RibbonButton
    Friend WithEvents SjzhButton As RibbonButton
    Friend WithEvents ZhButton As RibbonButton
    Friend WithEvents HzButton As RibbonButton
    ''' <summary>
    ''' Windows Forms dialog kept as a field beside the ribbon controls.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents BgGroup As RibbonGroup
    Friend WithEvents BgmlButton As RibbonButton
    Friend WithEvents DcbgButton As RibbonButton
End Class
