' The add-in loaded once for the whole test run, through the host stand-in's loading code, as the
' runtime loads it: its holders are set once per process.
Public Class AddInFixture
    Public ReadOnly App As New Excel.Application()
    Public ReadOnly Loaded As LoadedAddIn

    Public Sub New()
        App.Workbooks.Add()
        Loaded = AddInLoader.Load(App, AddInLoader.AddInAssembly())
    End Sub
End Class

<CollectionDefinition("AddIn")>
Public Class AddInCollection
    Implements ICollectionFixture(Of AddInFixture)
End Class
