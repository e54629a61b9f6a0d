' Maps image file names to integer codes and keeps a set of form checkboxes consistent. One
' handler clears every checkbox and list check, and the others force one of a pair of checkboxes
' on, then uncheck chkZHB whenever both boxes of the pair are checked.
Partial Public Class OptionsForm3
    Inherits Form

    ''' <summary>
    ''' Unmatched names return -2, and codes do not always follow the number in the name: "模板10.JPG"
    ''' gives 9 and "模板18.JPG" gives 17.
    ''' </summary>
    Private Function MapTextToCode(ByVal picname As String) As Integer
        Dim s As String = picname
        Dim n As Integer = 0
        Select Case s
            Case "模板1.JPG" : n = 1
            Case "模板2.JPG" : n = 2
            Case "模板3.JPG" : n = 3
            Case "模板4.JPG" : n = 4
            Case "模板5.JPG" : n = 5
            Case "模板6.JPG" : n = 6
            Case "模板7.JPG" : n = 7
            Case "模板8.JPG" : n = 8
            Case "模板10.JPG" : n = 9
            Case "模板11.JPG" : n = 10
            Case "模板12.JPG" : n = 11
            Case "模板13.JPG" : n = 12
            Case "模板14.JPG" : n = 13
            Case "模板18.JPG" : n = 17
            Case "X3.jpg" : n = 21
            Case "X6.jpg" : n = 24
            Case Else : n = -2
        End Select
        Return n
    End Function
    Private Sub ClearAllSelections(ByVal sender As Object, ByVal e As EventArgs)
        Dim i As Integer
        ' When the list is empty this returns before anything else, so the GroupLB checkboxes also
        ' stay checked.
        If PicListBox.Items.Count = 0 Then Exit Sub
        ' The typed For Each throws InvalidCastException if GroupLB holds any control that is not
        ' a CheckBox.
        For Each obj As CheckBox In Me.GroupLB.Controls
            obj.Checked = False
        Next
        For i = 0 To PicListBox.Items.Count - 1
            PicListBox.SetItemChecked(i, False)
        Next
        For Each obj As CheckBox In Me.GroupLB.Controls
            obj.Checked = False
        Next
        StatusLabel.Text = ""
    End Sub
    Private Sub OnEmptyClick(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    Private Sub UpdateControlStates(ByVal sender As Object, ByVal e As EventArgs)
        ' Because the secondary box is now always checked, the test below depends only on the
        ' primary box.
        SecondaryCheckBox.Checked = True
        If SecondaryCheckBox.Checked And PrimaryCheckBox.Checked Then chkZHB.Checked = False
    End Sub
    Private Sub UpdateSecondaryStates(ByVal sender As Object, ByVal e As EventArgs)
        ' Because the primary box is now always checked, the test below depends only on the
        ' secondary box.
        PrimaryCheckBox.Checked = True
        If SecondaryCheckBox.Checked And PrimaryCheckBox.Checked Then chkZHB.Checked = False
    End Sub
    Private Sub UpdateCheckBoxState(ByVal sender As Object, ByVal e As EventArgs)
        ' This only ever clears chkZHB and never sets it.
        If SecondaryCheckBox.Checked And PrimaryCheckBox.Checked Then chkZHB.Checked = False
    End Sub
End Class
