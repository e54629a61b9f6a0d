' Event handlers for a form that pulls the active Excel cell's value into one of three text boxes
' and shows the difference of two of them. On load the form attaches to its owner form and clears
' _isInitialized. While that flag is False, each edit of PathTextBox or KeyTextBox recomputes
' DescriptionTextBox. Cell-reading failures briefly disable the form's controls while the error is
' reported.
Partial Public Class ExcelToolboxForm16
    Inherits System.Windows.Forms.Form

    Private Sub InitializeForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        subForm(Me, ExcelTools.ExcelHelper.GetOwnerForm(Me))
        _isInitialized = False
    End Sub

    ''' <summary>
    ''' Checks D against To_total only when isinteger is True; otherwise any value passes.
    ''' </summary>
    Private Function IsWithinRange(ByVal D As Decimal, ByVal To_total As Decimal, ByVal isinteger As Boolean) As Boolean
        Try
            If isinteger = False Then
                Return True

            End If
            ' The bound is inclusive: D equal to To_total still returns True.
            If D > To_total Then
                Return False
            End If

            Return True
        Catch ex As Exception
            ' After reporting the error no value is returned, so the function yields the Boolean
            ' default, False.
            ExcelTools.ExcelHelper.MsgErr()
        End Try

    End Function

    Private Sub OnHelpLinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        openbrowser("https://tools.example/")
    End Sub

    Private Sub ShowAboutMessage(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        openbrowser(CStr(GetIndexedItem(315908)))
    End Sub

    Private Sub OpenMainForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.Close()
    End Sub

    Private Sub ProcessActiveCell(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            CountTextBox.Text = CStr(ExcelTools.ExcelHelper.ExcelApp.ActiveCell.Value)
        Catch ex As Exception
            ' Controls stay disabled while the error is reported and are re-enabled only
            ' afterwards.
            enableControls(Me, False)
            ExcelTools.ExcelHelper.MsgErr()
            enableControls(Me, True)
        End Try
    End Sub

    Private Sub ProcessCellRange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            PathTextBox.Text = CStr(ExcelTools.ExcelHelper.ExcelApp.ActiveCell.Value)
        Catch ex As Exception
            enableControls(Me, False)
            ' This button reports its failure through InvokeLFIAction instead of MsgErr.
            InvokeLFIAction()
            enableControls(Me, True)
        End Try
    End Sub

    Private Sub ProcessTargetRange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            KeyTextBox.Text = CStr(ExcelTools.ExcelHelper.ExcelApp.ActiveCell.Value)
        Catch ex As Exception
            enableControls(Me, False)
            ExcelTools.ExcelHelper.MsgErr()
            enableControls(Me, True)
        End Try
    End Sub

    Private Sub UpdateDifference(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PathTextBox.TextChanged, KeyTextBox.TextChanged
        Try
            ' A True flag suppresses recomputation, and both text boxes share this handler.
            If _isInitialized Then
                Exit Sub
            End If
            ' Val reads only the leading number, so a Path of "10" and a Key of "3abc" give 7, and
            ' empty text counts as 0.
            DescriptionTextBox.Text = Format(Val(PathTextBox.Text) - Val(KeyTextBox.Text), CStr(GetIndexedItem(11434)))

        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try

    End Sub

End Class
