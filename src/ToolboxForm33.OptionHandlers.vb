' Keeps two option checkboxes mutually exclusive and enables Czml only while the radio button from
' GetRadioFold is checked. Checking either checkbox clears and disables the other.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Tools.Ribbon
Imports Microsoft.Office.Core
Imports System.Windows.Forms
Imports ZXing
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports System.Text.Encoding
Imports System.Math
Imports Microsoft.VisualBasic
Partial Public Class ToolboxForm33
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setting ZC_BKJ.Checked from code raises no Click, so OnBackupOptionClick does not run in
    ''' response.
    ''' </summary>
    Private Sub OnDeleteAllPicsClick(sender As System.Object, e As EventArgs) Handles ZH_DelAllPic.Click
        Select Case ZH_DelAllPic.Checked
            Case True
                ZC_BKJ.Checked = False
                ZC_BKJ.Enabled = False
            ' Re-enabling leaves ZC_BKJ unchecked, so the user must tick it again.
            Case False
                ZC_BKJ.Enabled = True
        End Select
    End Sub

    Private Sub OnBackupOptionClick(sender As System.Object, e As EventArgs) Handles ZC_BKJ.Click
        Select Case ZC_BKJ.Checked
            Case True
                ZH_DelAllPic.Checked = False
                ZH_DelAllPic.Enabled = False
            Case False
                ZH_DelAllPic.Enabled = True

        End Select
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking, so Czml follows either change.
    ''' </summary>
    Private Sub OnLogOptionClick(sender As System.Object, e As EventArgs) Handles RadioFold.CheckedChanged
        Select Case GetRadioFold(Me).Checked
            Case True
                Czml.Enabled = True
            Case False
                Czml.Enabled = False

        End Select
    End Sub
End Class
