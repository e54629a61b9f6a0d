' RibbonIco's pieces kept out of the build: its constructor wires the Load handler
' RibbonIco_Load, which fills the icon lists and stands in no file. Without this New, the
' designer-generated one calls InitializeComponent.
Partial Class RibbonIco

#Region "实例化"
    Public Sub New()
        'This call is required by the designer.
        InitializeComponent()

        AddHandler Me.Load, AddressOf RibbonIco_Load
    End Sub

#End Region
End Class
