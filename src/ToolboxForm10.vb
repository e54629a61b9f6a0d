' Fills the form's inputs from the active workbook's custom document properties when it loads, and
' switches the form between an editable state and a busy state with a progress bar. The load
' handler matches each property by a name looked up from the resource string table. It copies
' non-empty values into a text box, two numeric spinners or two check boxes. Two handlers close
' the form, one directly and one through ExcelHelper.
Imports ExcelTools
Imports Microsoft.Office.Core

Partial Public Class ToolboxForm10
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Private IsProtDeleteVisible As Boolean

    Private Sub MarkClosing(sender As Object, e As FormClosingEventArgs)
        _isClosing = True
    End Sub

    ''' <summary>
    ''' True disables both group boxes and the button and shows the progress bar. False, the
    ''' default, reverses this and also clears the status text.
    ''' </summary>
    Private Sub SetProtectValue(Optional success As Boolean = False)

        GroupBox1.Enabled = Not success
        GroupBox3.Enabled = Not success
        ProgressBar1.Visible = success
        Button1.Enabled = Not success
        If success Then
            Return
        End If
        StatusLabel.Text = ""

    End Sub

    Private Sub ResetForm(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub RunUpdate(sender As Object, e As EventArgs)
        ExcelTools.ExcelHelper.CloseForm(Me)
    End Sub

    Private Sub LoadDocumentProperties(sender As Object, e As EventArgs)
        Dim doc As Microsoft.Office.Interop.Excel.Worksheet

        Try
            Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)

            ' With no workbook open there is nothing to read, so the controls keep their current
            ' values.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                Return
            End If

            doc = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet

            For Each p As DocumentProperty In ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.CustomDocumentProperties

                Select Case p.Name

                    Case GetResourceString(7656)
                        If p.Value IsNot Nothing Then
                            InputTextBox2.Text = CStr(p.Value)
                        End If

                    Case ResourceStrings.StringTable.GetString(7670)
                        If p.Value IsNot Nothing Then
                            ' Rounding happens before the spinner gets the value, so 2.6 gives 3
                            ' and 2.5 gives 2, because Math.Round rounds halves to even; an
                            ' out-of-range result makes the setter throw.
                            FirstNumericUpDown2.Value = CDec(Math.Round(CDbl(p.Value)))
                        End If

                    Case ResourceStrings.StringTable.GetString(7682)
                        If p.Value IsNot Nothing Then
                            SecondNumericUpDown2.Value = CDec(Math.Round(CDbl(p.Value)))
                        End If

                    Case GetResourceString(6882)
                        If p.Value IsNot Nothing Then
                            ' Only ever sets the check box, so any other value leaves its earlier
                            ' state.
                            If p.Value = ResourceStrings.StringTable.GetString(7694) Then
                                HlycCheckBox2.Checked = True
                            End If
                        End If

                    Case ResourceStrings.StringTable.GetString(6786)
                        If p.Value IsNot Nothing Then
                            If p.Value = GetResourceString(7694) Then
                                OptionCheckBox.Checked = True
                            End If
                        End If

                End Select
            Next

            ' Reached only when the loop finishes without an exception.
            IsProtDeleteVisible = False

        Catch ex As Exception
            ' Any failure, such as a non-numeric value in CDbl, stops the loop, so controls stay
            ' filled up to that property.
            ExcelTools.ExcelHelper.MsgErr()
        End Try

    End Sub

End Class
