Namespace Global.ExcelTools
Partial Module ExcelHelper

    ''' <summary>A wizard form's step back ("上一步"): its page control goes to the page before.</summary>
    Public Sub RunExcelAction(ByVal form As Form)
        Dim pages As TabControl = form.Controls.OfType(Of TabControl)().FirstOrDefault()
        If pages IsNot Nothing AndAlso pages.SelectedIndex > 0 Then pages.SelectedIndex -= 1
    End Sub

End Module
End Namespace
