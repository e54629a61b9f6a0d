' Any check-state change of CG_chk_FBHBKZ forces OptionMergeFill checked, but only while
' _cachedValue is False.
Partial Public Class ToolboxForm15
    Inherits System.Windows.Forms.Form

    Private Sub HandleModeSelected(sender As Object, e As EventArgs) Handles CG_chk_FBHBKZ.CheckedChanged
        ' The box's own new state is never read.
        If _cachedValue = False Then
            OptionMergeFill.Checked = True
        End If
    End Sub

End Class
