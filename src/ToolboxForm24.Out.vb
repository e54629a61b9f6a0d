' Out of the build: ToolboxForm24's random-number job. The 确定 button of its first tab ran
' ExecuteAction, and CheckCtOption ticks SJS_CTc; neither the job nor that control stands in any
' file under any name, and nothing tells the job's rules.
Partial Public Class ToolboxForm24

    Private Sub OnActionClicked(sender As Object, e As EventArgs)
        ExecuteAction(sender, e)
    End Sub

    Private Sub CheckCtOption(sender As Object, e As EventArgs)
        If _isCancelled = True Then Exit Sub
        SJS_CTc.Checked = True
    End Sub
End Class
