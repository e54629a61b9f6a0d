Imports System.Timers
Imports Microsoft.Office.Interop.Excel

Partial Public NotInheritable Class ThisAddIn
    Inherits Microsoft.Office.Tools.AddInBase

    Private automationService As 撤销操作类
    Private WithEvents menuButton1 As Microsoft.Office.Core.CommandBarButton
    Private WithEvents menuButton2 As Microsoft.Office.Core.CommandBarButton
    Private WithEvents menuButton3 As Microsoft.Office.Core.CommandBarButton
    Private WithEvents menuButton4 As Microsoft.Office.Core.CommandBarButton
    Private WithEvents menuButton5 As Microsoft.Office.Core.CommandBarButton
    Private WithEvents autoTimer As System.Timers.Timer

    ''' <summary>
    ''' Created on the first request and reused afterwards, so every Office caller gets the same
    ''' undo object.
    ''' </summary>
    Protected Overrides Function RequestComAddInAutomationService() As Object
        If automationService Is Nothing Then
            automationService = New 撤销操作类()
        End If
        Return automationService
    End Function

    ''' <summary>
    ''' CancelDefault is not set, so Office's default click handling still applies.
    ''' </summary>
    Private Sub FirstButton_Click(ByVal Ctrl As Microsoft.Office.Core.CommandBarButton, ByRef CancelDefault As Boolean)
        AppHost.ActionHelper.SbOr4mVT460()
    End Sub

    Private Sub SecondButton_Click(ByVal Ctrl As Microsoft.Office.Core.CommandBarButton, ByRef CancelDefault As Boolean)
        AppHost.ActionHelper.amNr4s0OG3S()
    End Sub

    Private Sub ThirdButton_Click(ByVal Ctrl As Microsoft.Office.Core.CommandBarButton, ByRef CancelDefault As Boolean)
        AppHost.ActionHelper.mefr4auD3ln()
    End Sub

    Private Sub FourthButton_Click(ByVal Ctrl As Microsoft.Office.Core.CommandBarButton, ByRef CancelDefault As Boolean)
        AppHost.ActionHelper.pDVr4ivX0yC()
    End Sub

    ''' <summary>
    ''' A new sheet changes the sheet list, so the navigation pane is rebuilt.
    ''' </summary>
    Private Sub Workbook_NewSheet(ByVal Wb As Microsoft.Office.Interop.Excel.Workbook, ByVal Sh As Object)
        刷新导航()
    End Sub

    Private Sub Sheet_Activate(ByVal Sh As Object)
        刷新导航()
    End Sub

    ''' <summary>
    ''' Cancel is left unchanged, so the save goes ahead after the cleanup.
    ''' </summary>
    Private Sub Workbook_BeforeSave(ByVal Wb As Microsoft.Office.Interop.Excel.Workbook, ByVal SaveAsUI As Boolean, ByRef Cancel As Boolean)
        Clear2013FZKCH(Wb)
    End Sub

    ''' <summary>
    ''' Runs the same cleanup as before a save, so it also happens when the workbook is closed
    ''' unsaved.
    ''' </summary>
    Private Sub Workbook_BeforeClose(ByVal Wb As Microsoft.Office.Interop.Excel.Workbook, ByRef Cancel As Boolean)
        Clear2013FZKCH(Wb)
    End Sub

    Private Sub de(ByVal a0 As Object, ByVal a1 As EventArgs)
        nrUr13pioJi()
    End Sub

    Private Sub dd(ByVal a0 As Object, ByVal a1 As EventArgs)
        '保存EXCEL
        yEnr1QXmudN()
    End Sub

End Class
