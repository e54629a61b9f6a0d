Partial Public Class PLDY
  Inherits Form

  ''' <summary>
  ''' Returns True when any row has S1 in its first cell and S2 in its second; no match, or any
  ''' exception during the lookup, leaves the result False.
  ''' </summary>
  Function ExistFileName(ByVal Row() As DataGridViewRow, ByVal S1 As String, ByVal S2 As String) As Boolean
    ExistFileName = False
    Try
      Dim r = Row.Where(Function(WJM) WJM.Cells(0).Value = S1 And WJM.Cells(1).Value = S2)
      If Not r.Select(Function(WJM) WJM).Any Then Exit Function
      ExistFileName = True
    Catch ex As Exception
    End Try

  End Function

  ''' <summary>
  ''' Text2 starts disabled on load, matching the state set when Option1 or Option2 is chosen.
  ''' </summary>
  Private Sub OnDisableText2(sender As Object, e As EventArgs) Handles MyBase.Load
    Text2.Enabled = False
  End Sub

  Private Sub OnOption1Toggled(sender As Object, e As EventArgs) Handles Option1.CheckedChanged
    If Option1.Checked Then
      Text2.Enabled = False
      ShowHeaderCheckBox.Enabled = False
    End If
  End Sub

  Private Sub OnOption2Toggled(sender As Object, e As EventArgs) Handles Option2.CheckedChanged
    If Option2.Checked Then
      Text2.Enabled = False
      ShowHeaderCheckBox.Enabled = False
    End If
  End Sub

  ''' <summary>
  ''' Option3 is the only option here that re-enables Text2 and ShowHeaderCheckBox.
  ''' </summary>
  Private Sub OnOption3Toggled(sender As Object, e As EventArgs) Handles Option3.CheckedChanged
    If Option3.Checked Then
      Text2.Enabled = True
      ShowHeaderCheckBox.Enabled = True
    End If
  End Sub

  ''' <summary>
  ''' The checkbox only switches Option3's caption between copying once across several Excel files
  ''' and copying several times in one file.
  ''' </summary>
  Private Sub OnOption4Toggled(sender As Object, e As EventArgs) Handles ShowHeaderCheckBox.CheckedChanged
    If ShowHeaderCheckBox.Checked Then
      Option3.Text = "在多个Excel文件里只复制一次"
    End If
    If Not ShowHeaderCheckBox.Checked Then
      Option3.Text = "在单个Excel文件复制多次"
    End If
  End Sub

  ''' <summary>
  ''' While _isReady is True, value changes leave the option selection untouched; otherwise editing
  ''' the number selects Option2.
  ''' </summary>
  Private Sub OnPrintAllChecked(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
    If Not _isReady Then
      Option2.Checked = True
    End If
  End Sub

  Private Sub OnPrintSomeChecked(sender As Object, e As EventArgs) Handles Text2.TextChanged
    If Not _isReady Then
      Option3.Checked = True
    End If
  End Sub

  ''' <summary>
  ''' Unchecking Option4 leaves TextBox1's enabled state as it was.
  ''' </summary>
  Private Sub OnTextBox1Changed(sender As Object, e As EventArgs) Handles Option4.CheckedChanged
    If Option4.Checked Then
      TextBox1.Enabled = True
    End If
  End Sub

  Private Sub OnPrintRangeShown(sender As Object, e As EventArgs) Handles StartPage.ValueChanged
    If Not _isReady Then
      PrintSomePage.Checked = True
    End If
  End Sub

  Private Sub OnPrintRangeChanged(sender As Object, e As EventArgs) Handles EndPage.ValueChanged
    ' The empty branch makes this behave like the other handlers' Not _isReady test.
    If _isReady Then
    Else
      PrintSomePage.Checked = True
    End If
  End Sub

  ''' <summary>
  ''' Selecting Option4 here triggers OnTextBox1Changed, which enables TextBox1.
  ''' </summary>
  Private Sub OnOption4Enabled(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
    If Not _isReady Then
      Option4.Checked = True
    End If
  End Sub
End Class
