' Handles the ribbon's About button click by showing either an About form that carries the
' button's Tag or a MessageDialog, chosen by a key-state check.
Imports Microsoft.Office.Tools.Ribbon
Imports Excel = Microsoft.Office.Interop.Excel
Imports ResourceStrings

Partial Public Class ExcelToolboxRibbon
    Inherits RibbonBase

#Region "Ribbon Callbacks"
    Private Sub OnOpenAboutButtonClick(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' A non-negative state for key code 17 opens About, and a negative one opens MessageDialog
        ' instead.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim A As New About : A.Tag = b.Tag : A.Show()
        Else
            Dim JX As New MessageDialog : JX.Show()
        End If
    End Sub

#End Region

End Class
