' Out of the build: ToolboxForm5's handlers whose targets stand in no file under any name (ToolContext,
' skin; README names them). They come back into ToolboxForm5.OptionHandlers.vb once they compile.
Partial Public Class ToolboxForm5

    Private Sub OnRunLinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Any exception from building the context or either helper call is swallowed, and the host
        ' fallback runs instead without showing an error.
        Try
            Dim jeg As New ToolContext
            TagWriter(jeg, jeg.dbzhwj)
            ControlBinder(jeg)
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub GJ_bnewserver_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        skin(Me)
    End Sub

End Class
