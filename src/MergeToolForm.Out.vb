' Out of the build: the 拼合式合并 tab's run button (执行追加合并) calls ProcessSheet, which stands in
' no file under this or another name (README).
Partial Public Class MergeToolForm

    Private Sub OnActionClicked(sender As System.Object, e As System.EventArgs) Handles 执行追加合并.Click
        ProcessSheet(Me)
    End Sub

End Class
