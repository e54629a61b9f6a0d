Namespace Global.ExcelTools
Partial Module ExcelHelper

    ''' <summary>The window a tool form is shown over: Excel's main window when it is a form of
    ''' this process, else none.</summary>
    Public Function GetOwnerForm(ByVal form As Form) As Form
        Return TryCast(Control.FromHandle(New IntPtr(ExcelApp.Hwnd)), Form)
    End Function

    ''' <summary>Opens a form's help page: Help\&lt;form name&gt;.htm beside the add-in; says which
    ''' page is missing when there is none.</summary>
    Public Sub ShowHelp(ByVal form As Form)
        Dim page As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(ExcelHelper).Assembly.Location), "Help", form.Name & ".htm")
        If IO.File.Exists(page) Then
            Process.Start(page)
        Else
            MsgBox(page, MsgBoxStyle.Information, msgTitle)
        End If
    End Sub
End Module
End Namespace
