' Partial form class that declares a source text box, buttons and a label, plus event handlers.
' The load and drag-drop handlers have empty bodies. The close handler shuts the form. Two
' handlers forward True or False to SheetPX.
Imports System.Data.OleDb
Imports System.Windows
Imports Ionic.Zip 'DotNetZip类库
Partial Public Class ExcelToolboxForm15
    Inherits System.Windows.Forms.Form

    Public WithEvents SourceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Button3 As System.Windows.Forms.Button
    Public WithEvents ButtonMoveWest As System.Windows.Forms.Button
    Public WithEvents ButtonSouthWest As System.Windows.Forms.Button

#Region "PDF页码设置"

    Private Sub HandleLoad(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub HandleDragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs)

    End Sub

    Private Sub HandleCloseClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Differs from HandleDisableSheetClick only in passing True to SheetPX.
    ''' </summary>
    Private Sub HandleEnableSheetClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SheetPX(True)
    End Sub
    ''' <summary>
    ''' Passes False to SheetPX.
    ''' </summary>
    Private Sub HandleDisableSheetClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SheetPX(False)
    End Sub
#End Region

End Class
