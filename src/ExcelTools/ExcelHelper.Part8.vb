Namespace Global.ExcelTools
Partial Module ExcelHelper

    ''' <summary>The window a tool form is shown over: Excel's main window when it is a form of this
    ''' process; Nothing (no owner) otherwise, and never the form itself.</summary>
    Public Function GetOwnerForm(ByVal form As Form) As Form
        Dim main As Form = TryCast(Control.FromHandle(New IntPtr(ExcelApp.Hwnd)), Form)
        Return If(main Is form, Nothing, main)
    End Function

    ''' <summary>A wizard form's step back ("上一步"): its page control goes to the page before.</summary>
    Public Sub RunExcelAction(ByVal form As Form)
        Dim pages As TabControl = form.Controls.OfType(Of TabControl)().FirstOrDefault()
        If pages IsNot Nothing AndAlso pages.SelectedIndex > 0 Then pages.SelectedIndex -= 1
    End Sub

End Module
End Namespace
