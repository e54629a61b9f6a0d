' Two click handlers keep the form's numeric fields in order, BTH_TitleStart ≤ BTH_TitleEND <
' BTH_KS ≤ BTH_JS, by raising the later value when it falls behind. They act only while
' _stateValue is False.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Tools.Excel
Imports Microsoft.Office.Tools

Partial Public Class ToolboxForm2
    Inherits System.Windows.Forms.Form

    Private Sub InsertBlankRowsClick(ByVal a As System.Object, ByVal b As System.EventArgs)
        Try
            If _stateValue = False Then
                If Me.BTH_TitleEND.Value < Me.BTH_TitleStart.Value Then Me.BTH_TitleEND.Value = Me.BTH_TitleStart.Value
                ' KS must come after the title rows, so with TitleEND 5 and KS 3, KS becomes 6.
                If Me.BTH_KS.Value <= Me.BTH_TitleEND.Value Then Me.BTH_KS.Value = Me.BTH_TitleEND.Value + 1
            End If
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub InsertBlankColumnsClick(ByVal a As System.Object, ByVal b As System.EventArgs)
        Try
            If _stateValue = False Then
                If Me.BTH_KS.Value <= Me.BTH_TitleEND.Value Then Me.BTH_KS.Value = Me.BTH_TitleEND.Value + 1
                ' This runs after KS is adjusted, so JS is compared against the updated KS.
                If Me.BTH_JS.Value < Me.BTH_KS.Value Then Me.BTH_JS.Value = Me.BTH_KS.Value
            End If
        Catch ex As Exception
            ' Any exception is reported through MsgErr rather than rethrown.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
