' Saves each control on this form as soon as the user changes it, by writing its text or checked
' state through ExcelHelper.WriteSetting under a key made of "PLTZTP_" and the control name. Every
' handler first checks the shared updating flag and returns at once while it is True, so nothing
' is stored until it is cleared. Editing one of the size fields also checks R1 or R2 to match, and
' chkZML checks XQ1.
Imports ExcelTools

Partial Public Class PLTZTP
    ''' <summary>
    ''' Starts True, so every change handler is a no-op until this is set to False; setting it back
    ''' to True lets code fill the controls without writing settings.
    ''' </summary>
    Dim updating As Boolean = True
    Dim loaded As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ExcelHelper.CloseForm(Me)
    End Sub

    ''' <summary>
    ''' Checked is stored as an empty string and unchecked as "False". R2, chkChangeFormat, chkHLXT,
    ''' XQ2 and chkZML use the opposite scheme, with "True" for checked and an empty string for
    ''' unchecked.
    ''' </summary>
    Private Sub R1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles R1.CheckedChanged
        If updating Then Exit Sub

        If R1.Checked Then
            ExcelHelper.WriteSetting("PLTZTP_R1", "")
        Else
            ExcelHelper.WriteSetting("PLTZTP_R1", "False")
        End If
    End Sub

    Private Sub R2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles R2.CheckedChanged
        If updating Then Exit Sub

        If R2.Checked Then
            ExcelHelper.WriteSetting("PLTZTP_R2", "True")
        Else
            ExcelHelper.WriteSetting("PLTZTP_R2", "")
        End If
    End Sub

    ''' <summary>
    ''' Bound to both list selection and text edits, so both typing and picking are saved; one pick
    ''' can run this twice with the same text. Checking R1 raises R1_CheckedChanged only if its
    ''' state changes, and that handler then writes PLTZTP_R1.
    ''' </summary>
    Private Sub SFBL_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SFBL.SelectedIndexChanged, SFBL.TextChanged
        If updating Then Exit Sub
        R1.Checked = True
        ExcelHelper.WriteSetting("PLTZTP_SFBL", SFBL.Text)
    End Sub

    ''' <summary>
    ''' Any width edit marks R2 as the active choice before the width text is saved.
    ''' </summary>
    Private Sub txtWidth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWidth.TextChanged
        If updating Then Exit Sub
        R2.Checked = True
        ExcelHelper.WriteSetting("PLTZTP_txtWidth", txtWidth.Text)
    End Sub

    Private Sub txtHeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHeight.TextChanged
        If updating Then Exit Sub
        R2.Checked = True
        ExcelHelper.WriteSetting("PLTZTP_txtHeight", txtHeight.Text)
    End Sub

    ''' <summary>
    ''' With txtHeight holding "120", checking this writes an empty PLTZTP_chkBL. Clearing the box
    ''' then raises txtHeight_TextChanged, which stores an empty PLTZTP_txtHeight. The box is locked
    ''' and greyed until this is unchecked.
    ''' </summary>
    Private Sub chkBL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBL.CheckedChanged
        If updating Then Exit Sub
        R2.Checked = True

        If chkBL.Checked Then
            ExcelHelper.WriteSetting("PLTZTP_chkBL", "")
            txtHeight.Text = ""
            txtHeight.ReadOnly = True
            txtHeight.BackColor = System.Drawing.SystemColors.Control
        Else
            ExcelHelper.WriteSetting("PLTZTP_chkBL", "False")
            txtHeight.ReadOnly = False
            txtHeight.BackColor = System.Drawing.SystemColors.Window
        End If
    End Sub

    Private Sub chkChangeFormat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkChangeFormat.CheckedChanged
        If updating Then Exit Sub

        If chkChangeFormat.Checked Then
            ExcelHelper.WriteSetting("PLTZTP_chkChangeFormat", "True")
        Else
            ExcelHelper.WriteSetting("PLTZTP_chkChangeFormat", "")
        End If
    End Sub

    Private Sub cbFormat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFormat.SelectedIndexChanged, cbFormat.TextChanged
        If updating Then Exit Sub
        ExcelHelper.WriteSetting("PLTZTP_cbFormat", cbFormat.Text)
    End Sub

    Private Sub chkHLFD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHLFD.CheckedChanged
        If updating Then Exit Sub

        If chkHLFD.Checked Then
            ExcelHelper.WriteSetting("PLTZTP_chkHLFD", "")
        Else
            ExcelHelper.WriteSetting("PLTZTP_chkHLFD", "False")
        End If
    End Sub

    Private Sub chkHLXT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHLXT.CheckedChanged
        If updating Then Exit Sub

        If chkHLXT.Checked Then
            ExcelHelper.WriteSetting("PLTZTP_chkHLXT", "True")
        Else
            ExcelHelper.WriteSetting("PLTZTP_chkHLXT", "")
        End If
    End Sub

    Private Sub txtHLdX_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHLdX.TextChanged
        If updating Then Exit Sub
        ExcelHelper.WriteSetting("PLTZTP_txtHLdX", txtHLdX.Text)
    End Sub

    Private Sub XQ1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XQ1.CheckedChanged
        If updating Then Exit Sub

        If XQ1.Checked Then
            ExcelHelper.WriteSetting("PLTZTP_XQ1", "")
        Else
            ExcelHelper.WriteSetting("PLTZTP_XQ1", "False")
        End If
    End Sub

    Private Sub XQ2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XQ2.CheckedChanged
        If updating Then Exit Sub

        If XQ2.Checked Then
            ExcelHelper.WriteSetting("PLTZTP_XQ2", "True")
        Else
            ExcelHelper.WriteSetting("PLTZTP_XQ2", "")
        End If
    End Sub

    ''' <summary>
    ''' Either state of chkZML first checks XQ1, so XQ1_CheckedChanged may write PLTZTP_XQ1 before
    ''' PLTZTP_chkZML is written.
    ''' </summary>
    Private Sub chkZML_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkZML.CheckedChanged
        If updating Then Exit Sub
        XQ1.Checked = True

        If chkZML.Checked Then
            ExcelHelper.WriteSetting("PLTZTP_chkZML", "True")
        Else
            ExcelHelper.WriteSetting("PLTZTP_chkZML", "")
        End If
    End Sub
End Class
