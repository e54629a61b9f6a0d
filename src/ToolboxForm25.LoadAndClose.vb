' Places the form and presets its controls when it loads, reporting any load error through
' ExcelHelper.MsgErr, and closes it when Command2 is clicked.
Partial Public Class ToolboxForm25
    Inherits System.Windows.Forms.Form

    Public WithEvents FirstFormatRadio As RadioButton

    Private Sub ProcessSelection(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            DesktopLocation = ExcelTools.ExcelHelper.GetFormLocation(Me)
            ' Two values are read late-bound from the Excel selection, with member names taken
            ' from resources; values 1 and 1 check the first radio, but 1 and 3 do not.
            If CallByName(CallByName(ExcelTools.ExcelHelper.ExcelApp.Selection, CStr(GetStringResource(317386)), CallType.Get), ResourceLoader.StringResources.GetString(35678), CallType.Get) * CallByName(CallByName(ExcelTools.ExcelHelper.ExcelApp.Selection, CStr(GetStringResource(158820)), CallType.Get), ResourceLoader.StringResources.GetString(35678), CallType.Get) = 1 Then
                FirstFormatRadio.Checked = True
            End If
            Combo1.TabIndex = 3
            ' An exception in any earlier step skips this, leaving _isBusy unchanged.
            _isBusy = False
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub HandleFormEvent(sender As Object, e As EventArgs) Handles Command2.Click
        Me.Close()
    End Sub
End Class
