Imports System.Timers
Imports Microsoft.Office.Interop.Excel

Partial Public NotInheritable Class ThisAddIn
    Inherits Microsoft.Office.Tools.AddInBase

    ''' <summary>
    ''' The handlers below carry no Handles clause, so a button's click reaches them only where
    ''' AddHandler attaches it.
    ''' </summary>
    Private WithEvents menuButton1 As Microsoft.Office.Core.CommandBarButton
    Private WithEvents menuButton2 As Microsoft.Office.Core.CommandBarButton
    Private WithEvents menuButton3 As Microsoft.Office.Core.CommandBarButton
    Private WithEvents menuButton4 As Microsoft.Office.Core.CommandBarButton
    Private WithEvents menuButton5 As Microsoft.Office.Core.CommandBarButton
    ''' <summary>
    ''' A System.Timers.Timer raises Elapsed on a thread-pool thread unless SynchronizingObject is
    ''' set, so any handler that touches Excel or forms must allow for that.
    ''' </summary>
    Private WithEvents autoTimer As System.Timers.Timer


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
    ''' This has no Handles clause. Workbook_SheetActivate already calls 刷新导航 on SheetActivate, so
    ''' attaching this as well would refresh twice per activation.
    ''' </summary>
    Private Sub Sheet_Activate(ByVal Sh As Object)
        刷新导航()
    End Sub



    ''' <summary>
    ''' de and dd take (Object, EventArgs), so they fit any plain EventHandler event, and each one
    ''' just forwards to a single routine.
    ''' </summary>
    Private Sub de(ByVal a0 As Object, ByVal a1 As EventArgs)
        nrUr13pioJi()
    End Sub

    Private Sub dd(ByVal a0 As Object, ByVal a1 As EventArgs)
        '保存EXCEL
        yEnr1QXmudN()
    End Sub

End Class
