' Host stand-in, written for this project: plays Excel for the add-in. It creates the stand-in
' Application, opens the workbook named on its command line (or a new one), loads the add-in as
' the runtime does and shows the window.
Public Module HostProgram
    <STAThread>
    Public Sub Main(args As String())
        Application.EnableVisualStyles()
        ' An error in one of the add-in's windows is shown, as the host shows an add-in's error,
        ' instead of ending the program.
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
        AddHandler Application.ThreadException, Sub(sender, e) MessageBox.Show(e.Exception.ToString(), "Excel (stand-in)")
        Dim app As New Excel.Application()
        If args.Length > 0 Then
            app.Workbooks.Open(IO.Path.GetFullPath(args(0)))
        Else
            app.Workbooks.Add()
        End If
        Dim loaded = AddInLoader.Load(app, AddInLoader.AddInAssembly())
        Application.Run(New HostForm(app, loaded))
    End Sub
End Module
