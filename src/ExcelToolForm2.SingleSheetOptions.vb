' Sets one of YI_sheetR1, YI_sheetR2 or YI_sheetR3 from whether YI_TextBox1 is empty and from
' MhCheckBox.
Partial Public Class ExcelToolForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Changes nothing unless YI_TextBox1 has text and MhCheckBox is checked.
    ''' </summary>
    Private Sub HandleFormLoad(a As Object, b As System.EventArgs)
        If YI_TextBox1.Text <> "" Then
            If MhCheckBox.Checked Then
                YI_sheetR3.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always sets one option and ignores MhCheckBox.
    ''' </summary>
    Private Sub RefreshSheetRadioState(a As Object, b As System.EventArgs)
        If YI_TextBox1.Text = "" Then
            YI_sheetR1.Checked = True
        Else
            YI_sheetR3.Checked = True
        End If
    End Sub

    Private Sub HandleButtonClick(a As Object, b As System.EventArgs)
        YI_sheetR2.Checked = True
    End Sub
End Class
