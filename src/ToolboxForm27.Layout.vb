''' <summary>The container ToolboxForm27's layout (InitializeComponent) fills, and the constructor
''' that calls it.</summary>
Partial Public Class ToolboxForm27
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
