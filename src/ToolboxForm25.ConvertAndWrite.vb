' Turns the amount typed in TextBox1 into a scaled, formatted value shown in StatusLabel,
' recomputing it each time TextBox1, AmountTextBox or Combo1 changes. ConvertAndWrite does all the
' work: it strips two resource strings, parses the rest, applies the chosen scale and builds a
' format pattern from Combo1. While _isBusy is set, it returns without doing anything. The event
' handlers only route changes into it.
Partial Public Class ToolboxForm25
    Inherits System.Windows.Forms.Form

    Private Shared _activeInstance As ToolboxForm25

    Public WithEvents AmountTextBox As System.Windows.Forms.TextBox
    Public WithEvents RadioTenThousand As System.Windows.Forms.RadioButton
    Public WithEvents ColumnRadio As System.Windows.Forms.RadioButton
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Combo1 As System.Windows.Forms.ComboBox
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents RadioFormatThree As System.Windows.Forms.RadioButton
    Public WithEvents RadioFormatTwo As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents RadioSingle As System.Windows.Forms.RadioButton

    Private Sub ConvertAndWrite()
        Dim a As String
        Dim b As Decimal
        Dim e As String
        Dim s As Integer
        Dim g As String
        Dim m As Integer

        Try
            If _isBusy Then
                Return
            End If

            a = Trim(TextBox1.Text)
            ' Both resource strings are removed before the IsNumeric check, so text holding them
            ' can still parse.
            a = Replace(a, ResourceLoader.StringResources.MNqA3mNKj59(12516), "")
            a = Replace(a, ResourceLoader.StringResources.MNqA3mNKj59(10872), "")

            b = 0
            If IsNumeric(a) Then
                b = CDec(Val(a))
            End If

            ' A zero or unparsable input skips scaling. Each checked option is applied in turn, so
            ' 25000 with RadioTenThousand gives 2.5, and 300000000 with RadioSingle gives 3.
            If b <> 0 Then
                If ColumnRadio.Checked Then
                    b = b / 1000
                End If
                If RadioTenThousand.Checked Then
                    b = b / 10000
                End If
                If RadioSingle.Checked Then
                    b = b / 10000 / 10000
                End If
                If RadioCombined.Checked Then
                    g = AmountTextBox.Text
                    ' A non-numeric multiplier leaves b unscaled rather than zeroing it.
                    If IsNumeric(g) Then
                        b = CDec(b * Val(g))
                    End If
                End If
            End If

            a = CStr(b)
            e = ""

            If Combo1.Text = ResourceLoader.StringResources.MNqA3mNKj59(161594) Then
                If a.Contains(ResourceLoader.StringResources.MNqA3mNKj59(29170)) Then
                    ' InStr is 1-based, so m counts the characters after the marker's position. A
                    ' 6-character value with the marker at position 3 gives m = 3.
                    m = Len(a) - InStr(a, ResourceLoader.StringResources.MNqA3mNKj59(29170))
                    e = ResourceLoader.StringResources.MNqA3mNKj59(29170) & StrDup(m, ResourceLoader.StringResources.MNqA3mNKj59(11050))
                End If
            Else
                ' Val returns 0 for non-numeric text, so such a choice adds no suffix.
                s = CInt(Val(Combo1.Text))
                If s > 0 Then
                    e = ResourceLoader.StringResources.MNqA3mNKj59(29170) & StrDup(s, ResourceLoader.StringResources.MNqA3mNKj59(11050))
                End If
            End If

            ' Any exception is caught, leaving StatusLabel as it was.
            StatusLabel.Text = Format(b, ResourceLoader.StringResources.MNqA3mNKj59(16266) & e)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RunButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1.TextChanged
        ConvertAndWrite()
    End Sub

    Private Sub ResetDefaults(ByVal sender As Object, ByVal e As EventArgs) Handles AmountTextBox.TextChanged
        ' Typing a multiplier selects RadioCombined so that the value is applied.
        If Not _isBusy Then
            RadioCombined.Checked = True
        End If
        ConvertAndWrite()
    End Sub

    Private Sub ExportButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles Combo1.SelectedIndexChanged
        ConvertAndWrite()
    End Sub

    Private Sub ButtonOneClick(ByVal sender As Object, ByVal e As EventArgs) Handles Combo1.TextChanged
        If _isBusy Then
            Return
        End If
        ConvertAndWrite()
    End Sub

End Class
