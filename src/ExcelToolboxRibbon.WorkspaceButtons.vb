' Ribbon click handlers that act on Excel's open workbooks and windows through the add-in's
' Application object: one closes every workbook, one adds a blank workbook, and one spreads the
' windows out by setting each one's Left position.
Imports Microsoft.Office.Tools.Ribbon
Imports System.Windows.Forms
Imports System.ComponentModel
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop

Partial Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Private GrwcbHZ As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents SheetTidyButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents DataCleanButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents PrintLayoutGroup As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents FormatButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ExportButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents HelpButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents RefreshButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ReportButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents FilterButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SettingsButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ColumnsButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ChartButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents AutoSaveToggle As Microsoft.Office.Tools.Ribbon.RibbonToggleButton

    ''' <summary>
    ''' Closes workbooks from the highest index down, because each Close removes an item from the
    ''' collection and shifts the indexes behind it.
    ''' </summary>
    Private Sub ExportButton_Click(sender As Object, e As RibbonControlEventArgs) Handles ExportButton.Click
        Dim iwg As Integer = Globals.ThisAddIn.Application.Workbooks.Count
        For i As Integer = iwg To 1 Step -1
            If i < 1 Then Exit For Else Globals.ThisAddIn.Application.Workbooks(i).Close()
        Next
    End Sub

    ''' <summary>
    ''' Adds a new empty workbook on a RefreshButton click.
    ''' </summary>
    Private Sub ShowInfoFormOnClick(sender As Object, e As RibbonControlEventArgs) Handles RefreshButton.Click
        Dim app As Microsoft.Office.Interop.Excel.Application
        app = Globals.ThisAddIn.Application
        app.Workbooks.Add()
    End Sub

    Private Sub ColumnsButton_Click(sender As Object, e As RibbonControlEventArgs) Handles ColumnsButton.Click
        If Globals.ThisAddIn.Application.ActiveWindow Is Nothing Then Exit Sub
        ' This holds the Application object, not a window, so the WindowState below applies to the
        ' Excel application window.
        Dim winSize = Globals.ThisAddIn.Application.ActiveWindow.Application

        winSize.WindowState = XlWindowState.xlNormal
        Dim I As Integer = -1000
        ' VB's / yields a Double that is rounded to Integer here. With 3 windows, -1000 / 3 gives
        ' -333.
        Dim derta As Integer = I / Globals.ThisAddIn.Application.ActiveWindow.Application.Windows.Count
        ' Windows are copied into an array first, because activating a window changes its index in
        ' the Windows collection.
        Dim wins(winSize.Windows.Count - 1) As Excel.Window
        For K As Integer = 1 To wins.Length
            wins(K - 1) = winSize.Windows(K)
        Next
        For K As Integer = 1 To wins.Length
            wins(K - 1).Activate()
            ' With 3 windows, the Left values set are -1000, -1333 and -1666.
            wins(K - 1).Left = I


            I += derta
        Next
    End Sub
End Class
