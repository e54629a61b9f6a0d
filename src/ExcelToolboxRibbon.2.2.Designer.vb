Partial Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New(Globals.Factory.GetRibbonFactory())

        'This call is required by the Component Designer.
        InitializeComponent()
        AddHandler LauncherGroup.DialogLauncherClick, AddressOf OnToolboxLauncherClick
        AddHandler RunButton.Click, AddressOf OnOpenToolClick
        AddHandler GeneralButton.Click, AddressOf OnOpenSettingsClick
        AddHandler ExportButton2.Click, AddressOf OnAboutClick
        AddHandler CSgroup.DialogLauncherClick, AddressOf HideCsGroupWhenUnset
        AddHandler FormatButton2.Click, AddressOf OnShowSecondaryFormClick
        AddHandler SortButton.Click, AddressOf OnFormatWorkbookClick
        AddHandler FilterButton3.Click, AddressOf AddListFormItems
        AddHandler ClearButton2.Click, AddressOf ShowSetupPrompt
        AddHandler HZgroup.DialogLauncherClick, AddressOf OnDataGroupLauncherClick
        AddHandler MergeButton2.Click, AddressOf CheckWorkbookAndSelect
        AddHandler SplitButton.Click, AddressOf OpenAboutOrHelp
        AddHandler CopyButton.Click, AddressOf OnTableMergeClick
        AddHandler PasteButton.Click, AddressOf OnTableSplitClick
    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (components IsNot Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Tab1 = Me.Factory.CreateRibbonTab()
        Me.LauncherGroup = Me.Factory.CreateRibbonGroup()
        Me.RunButton = Me.Factory.CreateRibbonButton()
        Me.GeneralButton = Me.Factory.CreateRibbonButton()
        Me.ExportButton2 = Me.Factory.CreateRibbonButton()
        Me.CSgroup = Me.Factory.CreateRibbonGroup()
        Me.FormatButton2 = Me.Factory.CreateRibbonButton()
        Me.SortButton = Me.Factory.CreateRibbonButton()
        Me.FilterButton3 = Me.Factory.CreateRibbonButton()
        Me.ClearButton2 = Me.Factory.CreateRibbonButton()
        Me.HZgroup = Me.Factory.CreateRibbonGroup()
        Me.MergeButton2 = Me.Factory.CreateRibbonButton()
        Me.SplitButton = Me.Factory.CreateRibbonButton()
        Me.CopyButton = Me.Factory.CreateRibbonButton()
        Me.PasteButton = Me.Factory.CreateRibbonButton()
        Me.Tab1.SuspendLayout()
        Me.LauncherGroup.SuspendLayout()
        Me.CSgroup.SuspendLayout()
        Me.HZgroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab1
        '
        Me.Tab1.Groups.Add(Me.LauncherGroup)
        Me.Tab1.Groups.Add(Me.CSgroup)
        Me.Tab1.Groups.Add(Me.HZgroup)
        Me.Tab1.Label = "必备工具箱"
        Me.Tab1.Name = "Tab1"
        '
        'LauncherGroup
        '
        Me.LauncherGroup.Items.Add(Me.RunButton)
        Me.LauncherGroup.Items.Add(Me.GeneralButton)
        Me.LauncherGroup.Items.Add(Me.ExportButton2)
        Me.LauncherGroup.Label = "工具箱"
        Me.LauncherGroup.Name = "LauncherGroup"
        '
        'RunButton
        '
        Me.RunButton.Label = "综合设置"
        Me.RunButton.Name = "RunButton"
        Me.RunButton.OfficeImageId = "VBAPrintQueueOpenSmall"
        Me.RunButton.ShowImage = True
        '
        'GeneralButton
        '
        Me.GeneralButton.Label = "关于"
        Me.GeneralButton.Name = "GeneralButton"
        Me.GeneralButton.OfficeImageId = "MoveText"
        Me.GeneralButton.ShowImage = True
        '
        'ExportButton2
        '
        Me.ExportButton2.Label = "在线帮助"
        Me.ExportButton2.Name = "ExportButton2"
        Me.ExportButton2.OfficeImageId = "SensitivityLabelHeader"
        Me.ExportButton2.ShowImage = True
        '
        'CSgroup
        '
        Me.CSgroup.Items.Add(Me.FormatButton2)
        Me.CSgroup.Items.Add(Me.SortButton)
        Me.CSgroup.Items.Add(Me.FilterButton3)
        Me.CSgroup.Items.Add(Me.ClearButton2)
        Me.CSgroup.Label = "常用工具"
        Me.CSgroup.Name = "CSgroup"
        '
        'FormatButton2
        '
        Me.FormatButton2.Label = "导入并分编号生成文件夹"
        Me.FormatButton2.Name = "FormatButton2"
        Me.FormatButton2.OfficeImageId = "OutlineMove"
        Me.FormatButton2.ShowImage = True
        '
        'SortButton
        '
        Me.SortButton.Label = "导入茂立.数据路径"
        Me.SortButton.Name = "SortButton"
        Me.SortButton.OfficeImageId = "MailMergeDatabase"
        Me.SortButton.ShowImage = True
        '
        'FilterButton3
        '
        Me.FilterButton3.Label = "批量方向键"
        Me.FilterButton3.Name = "FilterButton3"
        Me.FilterButton3.OfficeImageId = "CommandsShapeOptionsChangeGraphic"
        Me.FilterButton3.ShowImage = True
        '
        'ClearButton2
        '
        Me.ClearButton2.Label = "提交文件"
        Me.ClearButton2.Name = "ClearButton2"
        Me.ClearButton2.OfficeImageId = "ViewMacrosEdit"
        Me.ClearButton2.ShowImage = True
        '
        'HZgroup
        '
        Me.HZgroup.Items.Add(Me.MergeButton2)
        Me.HZgroup.Items.Add(Me.SplitButton)
        Me.HZgroup.Items.Add(Me.CopyButton)
        Me.HZgroup.Items.Add(Me.PasteButton)
        Me.HZgroup.Label = "数据处理"
        Me.HZgroup.Name = "HZgroup"
        '
        'MergeButton2
        '
        Me.MergeButton2.Label = "数据汇总 2代"
        Me.MergeButton2.Name = "MergeButton2"
        Me.MergeButton2.OfficeImageId = "DataMap"
        Me.MergeButton2.ShowImage = True
        '
        'SplitButton
        '
        Me.SplitButton.Label = "文件合并"
        Me.SplitButton.Name = "SplitButton"
        Me.SplitButton.OfficeImageId = "FormatDuplicateStyle"
        Me.SplitButton.ShowImage = True
        '
        'CopyButton
        '
        Me.CopyButton.Label = "表格合并 2代"
        Me.CopyButton.Name = "CopyButton"
        Me.CopyButton.OfficeImageId = "TableCreate"
        Me.CopyButton.ShowImage = True
        '
        'PasteButton
        '
        Me.PasteButton.Label = "表格拆分 2代"
        Me.PasteButton.Name = "PasteButton"
        Me.PasteButton.OfficeImageId = "TablesSplit"
        Me.PasteButton.ShowImage = True
        '
        'ExcelToolboxRibbon
        '
        Me.Name = "ExcelToolboxRibbon"
        Me.RibbonType = "Microsoft.Excel.Workbook"
        Me.Tabs.Add(Me.Tab1)
        Me.Tab1.ResumeLayout(False)
        Me.Tab1.PerformLayout()
        Me.LauncherGroup.ResumeLayout(False)
        Me.LauncherGroup.PerformLayout()
        Me.CSgroup.ResumeLayout(False)
        Me.CSgroup.PerformLayout()
        Me.HZgroup.ResumeLayout(False)
        Me.HZgroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RunButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents GeneralButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ExportButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents FormatButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SortButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents FilterButton3 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents MergeButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SplitButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents PasteButton As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class

    Partial Class ThisRibbonCollection

        <System.Diagnostics.DebuggerNonUserCode()> _
        Friend ReadOnly Property ExcelToolboxRibbon() As ExcelToolboxRibbon
            Get
                Return Me.GetRibbon(Of ExcelToolboxRibbon)()
            End Get
        End Property
    End Class
