' Keeps the multi-sheet option radio buttons in step with two text boxes and sets a default sheet
' option on load. Each handler returns at once while _cancelRequested is set. Otherwise it picks a
' range or sheet-scope option from whether a text box holds text.
Partial Public Class ExcelToolForm2
    Inherits System.Windows.Forms.Form

    Friend Shared Instance As ExcelToolForm2

    Private Sub OnDuoTextBox2Changed(sender As Object, e As EventArgs)
        If _cancelRequested Then
            Exit Sub
        End If

        ' Trim makes a whitespace-only entry count as empty, so "  " selects DUO_RangeR1.
        If Trim(DUO_TextBox2.Text) <> "" Then
            DUO_RangeR2.Checked = True
        Else
            DUO_RangeR1.Checked = True
        End If

    End Sub

    Private Sub OnDuoTextBox1Changed(sender As Object, e As EventArgs)

        If _cancelRequested Then
            Exit Sub
        End If

        If DUO_TextBox1.Text = "" Then
            Exit Sub
        End If

        '强制选择工作表范围
        If DUO_MH.Checked Then
            DUO_sheetR3.Checked = True
        End If

    End Sub

    Private Sub OnDuoSheetSelectionChanged(sender As Object, e As EventArgs)

        If _cancelRequested Then
            Exit Sub
        End If

        ' Unlike the TextBox1 handler, this ignores DUO_MH: any non-empty DUO_TextBox1 forces
        ' DUO_sheetR3.
        If DUO_TextBox1.Text = "" Then
            DUO_sheetR1.Checked = True
        Else
            DUO_sheetR3.Checked = True
        End If

    End Sub

    Private Sub OnDuoFormLoad(sender As Object, e As EventArgs)

        If Not _cancelRequested Then
            DUO_sheetR2.Checked = True
        End If

    End Sub

End Class
