' Out of the build: ExcelToolboxForm3's keyword link, which opens CZGZB_GetKeyWord, declared in no file
' under any name (README).
Imports ExcelTools

Partial Public Class ExcelToolboxForm3
    Private Sub RunKeywordLookup(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim keywordForm As New CZGZB_GetKeyWord()
            keywordForm.Instance(Me)
            keywordForm.Show()
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
