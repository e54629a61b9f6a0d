' RibbonIco's pieces kept out of the build: its constructor wires the Load handler
' RibbonIco_Load, which fills the icon lists and stands in no file, and the 关闭 button calls
' ExcelHelper.Application_Quit, which no file declares. Without this New, the designer-generated
' one calls InitializeComponent.
Partial Class RibbonIco

#Region "实例化"
    Public Sub New()
        'This call is required by the designer.
        InitializeComponent()

        AddHandler Me.Load, AddressOf RibbonIco_Load
    End Sub

#End Region

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        ExcelTools.ExcelHelper.Application_Quit(Me)
    End Sub
End Class
