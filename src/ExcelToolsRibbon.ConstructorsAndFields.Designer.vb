Partial Class ExcelToolsRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Private components As System.ComponentModel.IContainer

    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    Public Sub New()
        MyBase.New(OfficeHost.AddInHost.GetApplicationFactory().GetRibbonFactory())

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (components IsNot Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents Tab1 As Microsoft.Office.Tools.Ribbon.RibbonTab
    Friend WithEvents GrpGJX As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents CSgroup As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents HZgroup As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents GrpPL As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents grpCLGJ As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents ZHSZ As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents YJ As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents Separator5 As Microsoft.Office.Tools.Ribbon.RibbonSeparator
    Friend WithEvents FSDQWD As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents TJHS As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents csBZ As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents csSR As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents csSJZH As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents CSJ As Microsoft.Office.Tools.Ribbon.RibbonGallery
    Friend WithEvents 按揭贷款月供计算 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 利息摊销计算 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 插值法求解 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 转换网银对账单 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 与银行对帐 As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class
