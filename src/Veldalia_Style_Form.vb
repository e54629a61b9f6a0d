''' <summary>
''' On load, sets the form's window icon from ExcelTools.ExcelHelper.GetAppIcon, passing itself.
''' </summary>
Public Class Veldalia_Style_Form

    Private Sub Veldalia_Style_Form_FormLoad(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = ExcelTools.ExcelHelper.GetAppIcon(Me)
    End Sub

End Class
