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
    ''' <summary>Whether the file a tool needs stands at the path.</summary>
    Public Function CheckFile(ByVal path As String) As Boolean
        Return IO.File.Exists(path)
    End Function

    ''' <summary>Whether an Excel application is at hand.</summary>
    Public Function CheckExcelApp() As Boolean
        Return ExcelApp IsNot Nothing
    End Function

    ''' <summary>Starts an Excel application when none is at hand, shown or not.</summary>
    Public Sub StartExcelApp(ByVal visible As Boolean)
        If ExcelApp Is Nothing Then ExcelApp = CreateObject("Excel.Application")
        ExcelApp.Visible = visible
    End Sub

    ''' <summary>Shows or hides the Excel application to the user.</summary>
    Public Sub SetUiEnabled(ByVal enabled As Boolean)
        ExcelApp.Visible = enabled
    End Sub
    ''' <summary>Shows the add-in's About window over a tool form.</summary>
    Public Sub ShowAbout(ByVal form As Form)
        Using about As New Global.EXCEL必备工具箱.About()
            about.ShowDialog(form)
        End Using
    End Sub
    ''' <summary>The letters of the active sheet's used columns, comma-separated ("A,B,C"); "A" when
    ''' no sheet is open. With letters False, the columns' numbers instead.</summary>
    Public Function GetColumnNames(ByVal letters As Boolean) As String
        Dim names As New List(Of String)
        If ExcelApp.Workbooks.Count > 0 Then
            Dim used As Excel.Range = CType(ExcelApp.ActiveSheet, Excel.Worksheet).UsedRange
            For Each col As Excel.Range In used.Columns
                names.Add(If(letters, Split(col.Address(False, False), ":")(0).TrimEnd("0123456789".ToCharArray()), CStr(col.Column)))
            Next
        End If
        If names.Count = 0 Then names.Add(If(letters, "A", "1"))
        Return String.Join(",", names)
    End Function
End Module
End Namespace
