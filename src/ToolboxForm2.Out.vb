' Out of the build: ToolboxForm2's handlers whose job stands in no file. Four call
' ExcelHelper.HandleForm(Me) and two ProcessValue(Me), each declared nowhere under any name; one name
' stands for several of the form's jobs (the confirm and sample buttons of its tabs), so no button
' can be told for any of them. The rest of the class is in the build.
Imports ExcelTools

Partial Public Class ToolboxForm2

    Private Sub OnResetClick(ByVal sender As Object, ByVal e As EventArgs)
        ProcessValue(Me)
    End Sub

    Private Sub OnAddToolbarClick(ByVal sender As Object, ByVal e As EventArgs)
        ExcelHelper.HandleForm(Me)
    End Sub

    Private Sub OnShowToolbarClick(ByVal sender As Object, ByVal e As EventArgs)
        ExcelHelper.HandleForm(Me)
    End Sub

    Private Sub OnRefreshClick(ByVal sender As Object, ByVal e As EventArgs)
        ProcessValue(Me)
    End Sub

    Private Sub OnRemoveToolbarClick(ByVal sender As Object, ByVal e As EventArgs)
        ExcelHelper.HandleForm(Me)
    End Sub

    Private Sub OnSelectColorClick(ByVal sender As Object, ByVal e As EventArgs)
        ExcelHelper.HandleForm(Me)
    End Sub
End Class
