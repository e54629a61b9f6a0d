' Out of the build: PLDY's print job, ExcelHelper.PLDY_M2, stands in no file under this or another
' name (README); nor do the handlers of its file list and buttons.
Partial Public Class PLDY
  Inherits Form

  Private Sub OnOpenSettings(sender As Object, e As EventArgs)
    ExcelTools.ExcelHelper.PLDY_M2(Me)
  End Sub

End Class
