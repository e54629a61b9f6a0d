Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports StringResources
Partial Public Class ExcelToolboxRibbon

    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase


    ''' <summary>
    ''' Returns the index of the first button whose Name matches exactly, or -1 when none does.
    ''' </summary>
    Public Function POS(RG As Microsoft.Office.Tools.Ribbon.RibbonGallery, Name As String) As Integer
        ' Starting at -1 keeps that result when the gallery has no buttons, because the loop below
        ' then runs zero times.
        POS = -1
        For i = 0 To RG.Buttons.Count - 1
            If Name = RG.Buttons(i).Name Then
                POS = i
                ' Leaving at the first hit means duplicate names return the lowest index. For
                ' example, buttons named A, B, A searched for A give 0.
                Exit Function
            End If
        Next
    End Function

    Private Sub OnAboutButtonClick(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)

        ' A negative feature level shows ContentForm in place of the tool window and stops here.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim fm0 As New MessageDialog
            fm0.Show()
            Exit Sub
        End If

        Dim fm As New About
        ' The Tag is copied from the ribbon control by late binding, and ShowDialog then blocks
        ' until About closes.
        fm.Tag = sender.tag
        fm.ShowDialog()

    End Sub


    ''' <summary>
    ''' Both branches open MessageDialog with the sender's Tag. A negative GetKeyState(17) shows it
    ''' modeless, and any other value shows it modal.
    ''' </summary>
    Private Sub OnHelpButtonClick(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles ButtonFour.Click

        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim fm0 As New MessageDialog
            fm0.Tag = sender.tag
            fm0.Show()
            Exit Sub
        End If
        Dim fm As New MessageDialog
        fm.Tag = sender.tag
        fm.ShowDialog()


    End Sub

    ''' <summary>
    ''' The modes are swapped here. A negative GetKeyState(17) opens MessageDialog modal, and
    ''' otherwise ToolboxForm15 opens modeless with the button's Tag.
    ''' </summary>
    Private Sub OnToolButtonClick(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles 超级合并单元格.Click

        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim fm22 As New MessageDialog
            fm22.Tag = sender.tag
            fm22.ShowDialog()
            Exit Sub
        End If
        Dim fm As New ToolboxForm15
        fm.Tag = sender.tag
        fm.Show()

    End Sub

End Class
