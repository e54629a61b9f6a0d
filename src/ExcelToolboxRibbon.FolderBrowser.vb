Imports Microsoft.Office.Tools.Ribbon
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports Microsoft.Office
Imports Microsoft.VisualBasic.Strings
Imports System.Math



Partial Public Class ExcelToolboxRibbon

    Inherits RibbonBase

    ''' <summary>
    ''' Declared WithEvents so methods of this ribbon class can handle the dialog's events with
    ''' Handles clauses; it stays Nothing until assigned.
    ''' </summary>
    Friend WithEvents FolderBrowser As System.Windows.Forms.FolderBrowserDialog
End Class
