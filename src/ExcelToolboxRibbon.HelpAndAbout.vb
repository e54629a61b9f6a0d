Imports Microsoft.Office.Tools.Ribbon
Imports Microsoft.Office.Interop
Imports ResourceStrings

Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    ''' <summary>
    ''' A result of zero or more from GetKeyState(17) opens About with the clicked button's Tag,
    ''' read late bound because sender is typed Object. A negative result opens MessageDialog
    ''' instead.
    ''' </summary>
    Private Sub OnAboutClick(sender As Object, e As RibbonControlEventArgs) Handles ExportButton2.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim aboutFrm As New About
            aboutFrm.Tag = sender.Tag
            aboutFrm.Show()
        Else
            Dim itemFrm As New MessageDialog
            itemFrm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same test and opens the same About window as OnAboutClick, passing sender.Tag to
    ''' whichever window opens.
    ''' </summary>
    Private Sub OnOpenSettingsClick(sender As Object, e As RibbonControlEventArgs) Handles GeneralButton.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim dialogFrm As New About
            dialogFrm.Tag = sender.Tag
            dialogFrm.Show()
        Else
            Dim itemFrm As New MessageDialog With {.Tag = sender.Tag}
            itemFrm.Show()
        End If
    End Sub

End Class
