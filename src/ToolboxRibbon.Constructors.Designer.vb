Partial Class ToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New(Globals.Factory.GetRibbonFactory())

        'This call is required by the Component Designer.
        InitializeComponent()

        AddHandler PlGroup.DialogLauncherClick, AddressOf TogglePageLayoutGroupVisibility
        AddHandler DbdjButton.Click, AddressOf DbdjButton_Click
        AddHandler DbgmButton.Click, AddressOf DbgmButton_Click
        AddHandler BbzhButton.Click, AddressOf BbzhButton_Click
        AddHandler DbjmButton.Click, AddressOf ShowHelpForm
        AddHandler DrtpButton.Click, AddressOf DrtpButton_Click
        AddHandler 批量文档查找替换.Click, AddressOf ShowAboutForm
        AddHandler 批量修改文件名.Click, AddressOf ShowReportForm
        AddHandler 批量修改文件时间.Click, AddressOf ShowExportForm
        AddHandler 批量生成文件目录.Click, AddressOf ShowImportForm
        AddHandler QuickButton.Click, AddressOf QuickButton_Click
        AddHandler SecondaryButton.Click, AddressOf SecondaryButton_Click
        AddHandler MainButton.Click, AddressOf MainButton_Click
        AddHandler ClgjGroup.DialogLauncherClick, AddressOf ToggleCellGroupVisibility
        AddHandler ExtraButton3.Click, AddressOf ExtraButton3_Click
        AddHandler ToggleOption.Click, AddressOf ToggleSearchOption
        AddHandler HelpButton2.Click, AddressOf ShowFilterForm
    End Sub

    Friend WithEvents PlGroup As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents DbdjButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents DbgmButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents BbzhButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents DbjmButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents DrtpButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Gallery2 As Microsoft.Office.Tools.Ribbon.RibbonGallery
    Friend WithEvents 批量文档查找替换 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents QuickButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ClgjGroup As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents ExtraButton3 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ToggleOption As Microsoft.Office.Tools.Ribbon.RibbonToggleButton

End Class
