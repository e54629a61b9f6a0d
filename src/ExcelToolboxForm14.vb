' Three CheckedChanged handlers keep Text2 and MhToggle enabled only when Option3 becomes checked:
' checking Option1 or Option2 disables both, and checking Option3 enables both. Nothing changes
' while _isInitialized is False.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports VBExcel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Tools.Excel

Partial Public Class ExcelToolboxForm14
    Inherits System.Windows.Forms.Form

    Private Sub UpdateTextBoxState(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option1.CheckedChanged
        If _isInitialized Then
            ' CheckedChanged also fires when an option is unchecked. Each handler ignores that
            ' case and leaves the change to the handler of the newly checked option.
            If Option1.Checked Then
                Text2.Enabled = False
                MhToggle.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same gate and the same controls as UpdateTextBoxState, for Option2.
    ''' </summary>
    Private Sub ApplyOptionState(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option2.CheckedChanged
        If _isInitialized Then
            If Option2.Checked Then
                Text2.Enabled = False
                MhToggle.Enabled = False
            End If
        End If
    End Sub

    Private Sub RestoreOptionState(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option3.CheckedChanged
        If _isInitialized Then
            If Option3.Checked Then
                Text2.Enabled = True
                MhToggle.Enabled = True
            End If
        End If
    End Sub

End Class
