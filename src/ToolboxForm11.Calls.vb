''' <summary>Calls ToolboxForm11's files make under names no file declared, joined to what they
''' name: its own controls, the page break's Delete, VB's Switch (which System.Diagnostics.Switch
''' hides here) and a notice box.</summary>
Partial Public Class ToolboxForm11

    Private Shared Function GetProgressBar(ByVal form As ToolboxForm11) As ProgressBar
        Return form.ProgressBar1
    End Function

    Private Shared Function GetPrintButton(ByVal form As ToolboxForm11) As Button
        Return form.PrintButton
    End Function

    Private Shared Sub DeletePageBreak(ByVal pageBreak As Excel.HPageBreak)
        pageBreak.Delete()
    End Sub

    Private Shared Function Switch(ByVal ParamArray pairs() As Object) As Object
        Return Microsoft.VisualBasic.Interaction.Switch(pairs)
    End Function

    Private Shared Sub ShowMessage(ByVal text As String)
        MsgBox(text, MsgBoxStyle.Information, ExcelTools.ExcelHelper.msgTitle)
    End Sub
End Class
