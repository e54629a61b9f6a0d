''' <summary>
''' Checks what the add-in's startup leaves in the shared Excel: a tagged button in the "Cell"
''' right-click menu, and that exact Application object in both helper modules.
''' </summary>
<Collection("AddIn")>
Public Class StartupTests
    Private ReadOnly _fixture As AddInFixture

    Public Sub New(fixture As AddInFixture)
        _fixture = fixture
    End Sub

    <Fact>
    Public Sub StartupAddsTheCellMenuButtonAndHandsOnTheApplication()
        Dim cellMenu = _fixture.App.CommandBars("Cell")
        Assert.Contains(cellMenu.Controls.Cast(Of Microsoft.Office.Core.CommandBarControl)(), Function(c) c.Tag = "高级多级引用")
        Assert.Same(_fixture.App, ExcelTools.ExcelHelper.ExcelApp)
        Assert.Same(_fixture.App, ExcelToolbox.ToolboxModule.ExcelApp)
    End Sub
End Class
