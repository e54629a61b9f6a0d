Public Class Veldalia_Style_Form

    ''' <summary>
    ''' No Handles clause, so this runs only once attached with AddHandler.
    ''' </summary>
    Private Sub Veldalia_Style_Form_FormLoad(sender As Object, e As EventArgs)
        Me.Icon = ExcelTools.ExcelHelper.GetAppIcon(Me)
    End Sub

End Class
