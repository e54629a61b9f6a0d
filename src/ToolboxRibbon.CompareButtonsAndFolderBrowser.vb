' Declares ribbon buttons and a group, plus a folder-browser dialog kept in a private field that
' is read and replaced through an overridable getter and setter pair.
Partial Class ToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    ''' <summary>
    ''' Declaring these fields WithEvents lets handlers bind to the buttons' events through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents 去除两表共同行 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 按共同列合并两表 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 公式套用 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 表格比较 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents FirstActionButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SixthActionButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    ''' <summary>
    ''' This is a plain field, not WithEvents, so Handles clauses cannot bind to the dialog's
    ''' events.
    ''' </summary>
    Private _folderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ToolGroup As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents SecondGroupButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ThirdGroupButton As Microsoft.Office.Tools.Ribbon.RibbonButton

    Friend Overridable Function GetFolderBrowser() As System.Windows.Forms.FolderBrowserDialog
        Return _folderBrowser
    End Function

    ''' <summary>
    ''' Because the setter is Overridable, a derived class can intercept the stored dialog being
    ''' replaced.
    ''' </summary>
    Friend Overridable Sub SetFolderBrowser(ByVal WithEventsValue As System.Windows.Forms.FolderBrowserDialog)
        _folderBrowser = WithEventsValue
    End Sub
End Class
