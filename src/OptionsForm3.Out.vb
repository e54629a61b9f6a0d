' Out of the build: OptionsForm3's handlers whose work stands in no file under any name: LJMC (its
' Button14 job), 刷新 (which fills the picture list), GetPictureCount (the count the status line
' shows) and ExcelHelper.IE. The rest of the class is in the build.
Partial Public Class OptionsForm3

    ''' <summary>
    ''' Passes the form itself rather than the sender, so the shared command acts on this dialog
    ''' whichever control raised the click.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LJMC(Me)
    End Sub

    Private Sub OnRefreshRequested(sender As Object, e As EventArgs)
        刷新(False)
    End Sub

    Private Sub SelectAllItems(ByVal sender As Object, ByVal e As EventArgs)
        Dim i As Integer
        If PicListBox.Items.Count <> 0 Then
            ' The loop casts every control in GroupLB to CheckBox, so GroupLB must hold only
            ' CheckBoxes.
            For Each obj As CheckBox In Me.GroupLB.Controls
                obj.Checked = False
            Next
            For i = 0 To PicListBox.Items.Count - 1
                PicListBox.SetItemChecked(i, True)
            Next
            Dim total As Integer = GetPictureCount()
            ' The second number is the unchecked count. With a total of 20 and 15 checked, it
            ' shows 20 and 5.
            StatusLabel.Text = total & "" & (total - PicListBox.CheckedItems.Count) & ""
        Else
            StatusLabel.Text = ""
        End If
    End Sub

    Private Sub SyncPictureSelections(ByVal sender As Object, ByVal e As EventArgs)
        Dim i As Integer
        ' With an empty list, nothing changes, including the status label.
        If PicListBox.Items.Count <> 0 Then
            For Each obj As CheckBox In Me.GroupLB.Controls
                obj.Checked = False
            Next
            For i = 0 To PicListBox.Items.Count - 1
                Dim isChecked As Boolean = PicListBox.GetItemChecked(i)
                PicListBox.SetItemChecked(i, Not isChecked)
            Next
            Dim total As Integer = GetPictureCount()
            StatusLabel.Text = total & "" & (total - PicListBox.CheckedItems.Count) & ""
        End If
    End Sub

    Private Sub OnRefreshClicked(ByVal sender As Object, ByVal e As EventArgs)
        刷新(False)
    End Sub

    Private Sub OnActionClicked(ByVal sender As Object, ByVal e As EventArgs)
        ExcelTools.ExcelHelper.IE(Me)
    End Sub
End Class
