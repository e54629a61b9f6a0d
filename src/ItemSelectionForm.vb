''' <summary>
''' Shows a checked list for the user to pick from, with one handler that checks or unchecks every
''' item, a confirm button that closes the form only when something is checked, and an exit button.
''' </summary>
Public Class ItemSelectionForm
    ''' <summary>
    ''' Set to True only by the exit button just before closing, while confirming leaves it
    ''' unchanged.
    ''' </summary>
    Public IsExit As Boolean

    Private Sub InitializeOwner(a As Object, b As EventArgs) Handles MyBase.Load
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
    End Sub

    Private Sub SelectAllButton_Click(a As Object, b As EventArgs) Handles SelectAllButton.Click, ClearAllButton.Click
        Try
            ' Both buttons share this handler, so only the select-all sender checks items and any
            ' other sender clears them.
            Dim isChecked As Boolean = CBool(IIf(a.Name = "SelectAllButton", True, False))
            For i = 0 To CheckedListBox1.Items.Count - 1
                CheckedListBox1.SetItemChecked(i, isChecked)
            Next
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub Button1_Click(a As Object, b As EventArgs) Handles Button1.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub btnExit_Click(a As Object, b As EventArgs) Handles btnExit.Click
        IsExit = True
        Me.Close()
    End Sub

    Private Sub ConfirmButton_Click(a As Object, b As EventArgs) Handles ConfirmButton.Click
        Try
            ' With nothing checked, the prompt appears and the form stays open.
            If CheckedListBox1.CheckedItems.Count = 0 Then
                MsgBox("请选择下列复选一个选项后重试", vbInformation, "提示")
                Exit Sub
            Else
                Me.Close()
            End If
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
