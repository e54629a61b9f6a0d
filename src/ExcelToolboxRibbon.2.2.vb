Imports Microsoft.Office.Tools.Ribbon
Imports System.Windows.Forms
Imports System.ComponentModel
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop

Partial Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The factory has to reach the base class first, because InitializeComponent builds every
        ' control through Me.Factory.
        MyBase.New(Globals.Factory.GetRibbonFactory())

        'This call is required by the Component Designer.
        InitializeComponent()

        ' Only controls without a Handles clause are wired here. ExportButton, RefreshButton and
        ' ColumnsButton use Handles, so adding them here too would run their handler twice per
        ' click.
        AddHandler SheetTidyButton.Click, AddressOf SheetTidyButton_Click
        AddHandler DataCleanButton.Click, AddressOf AddTaggedDetailItem
        AddHandler PrintLayoutGroup.DialogLauncherClick, AddressOf HideOwnGroupWhenUnset
        AddHandler FormatButton.Click, AddressOf FormatButton_Click
        AddHandler HelpButton.Click, AddressOf HelpButton_Click
        AddHandler ReportButton.Click, AddressOf ReportButton_Click
        AddHandler FilterButton.Click, AddressOf FilterButton_Click
        AddHandler SettingsButton2.Click, AddressOf SettingsButton2_Click
        AddHandler ToolsGroup.DialogLauncherClick, AddressOf ToolsGroup_DialogLauncherClick
        AddHandler ChartButton.Click, AddressOf ChartButton_Click
        AddHandler AutoSaveToggle.Click, AddressOf UpdateToggleButtonLabel
    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (Not components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer.

    'NOTE: The following procedure is required by the Component Designer.
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TAB1 = Me.Factory.CreateRibbonTab
        Me.PrintLayoutGroup = Me.Factory.CreateRibbonGroup
        Me.RefreshButton = Me.Factory.CreateRibbonButton
        Me.ExportButton = Me.Factory.CreateRibbonButton
        Me.ColumnsButton = Me.Factory.CreateRibbonButton
        Me.ToolsGroup = Me.Factory.CreateRibbonGroup
        Me.ReportButton = Me.Factory.CreateRibbonButton
        Me.HelpButton = Me.Factory.CreateRibbonButton
        Me.ChartButton = Me.Factory.CreateRibbonButton
        Me.FormatButton = Me.Factory.CreateRibbonButton
        Me.AutoSaveToggle = Me.Factory.CreateRibbonToggleButton
        Me.GrwcbHZ = Me.Factory.CreateRibbonGroup
        Me.SheetTidyButton = Me.Factory.CreateRibbonButton
        Me.FilterButton = Me.Factory.CreateRibbonButton
        Me.SettingsButton2 = Me.Factory.CreateRibbonButton
        Me.DataCleanButton = Me.Factory.CreateRibbonButton
        Me.SuspendLayout()
        '
        'TAB1
        '
        Me.TAB1.Groups.Add(Me.PrintLayoutGroup)
        Me.TAB1.Groups.Add(Me.ToolsGroup)
        Me.TAB1.Groups.Add(Me.GrwcbHZ)
        Me.TAB1.Label = "TAB1"
        Me.TAB1.Name = "TAB1"
        '
        'PrintLayoutGroup
        '
        Me.PrintLayoutGroup.Items.Add(Me.RefreshButton)
        Me.PrintLayoutGroup.Items.Add(Me.ExportButton)
        Me.PrintLayoutGroup.Items.Add(Me.ColumnsButton)
        Me.PrintLayoutGroup.Label = "工作区"
        Me.PrintLayoutGroup.Name = "GrpPL"
        '
        'RefreshButton
        '
        Me.RefreshButton.Label = "新开工作簿"
        Me.RefreshButton.Name = "DBJM"
        '
        'ExportButton
        '
        Me.ExportButton.Label = "关闭工作簿"
        Me.ExportButton.Name = "DBGM"
        '
        'ColumnsButton
        '
        Me.ColumnsButton.Label = "最左侧打开全部"
        Me.ColumnsButton.Name = "ZZTDKJQY"
        '
        'ToolsGroup
        '
        Me.ToolsGroup.Items.Add(Me.ReportButton)
        Me.ToolsGroup.Items.Add(Me.HelpButton)
        Me.ToolsGroup.Items.Add(Me.ChartButton)
        Me.ToolsGroup.Items.Add(Me.FormatButton)
        Me.ToolsGroup.Items.Add(Me.AutoSaveToggle)
        Me.ToolsGroup.Label = "处理工具"
        Me.ToolsGroup.Name = "grpCLGJ"
        '
        'ReportButton
        '
        Me.ReportButton.Label = "导入图片"
        Me.ReportButton.Name = "DRTP"
        '
        'HelpButton
        '
        Me.HelpButton.Label = "版本追回"
        Me.HelpButton.Name = "BBZH"
        '
        'ChartButton
        '
        Me.ChartButton.Label = "结构扩充"
        Me.ChartButton.Name = "JGKH"
        '
        'FormatButton
        '
        Me.FormatButton.Label = "添加斜线"
        Me.FormatButton.Name = "DBDJ"
        '
        'AutoSaveToggle
        '
        Me.AutoSaveToggle.Label = "区域隐藏简洁"
        Me.AutoSaveToggle.Name = "rbQYYC"
        '
        'GrwcbHZ
        '
        Me.GrwcbHZ.Items.Add(Me.SheetTidyButton)
        Me.GrwcbHZ.Items.Add(Me.FilterButton)
        Me.GrwcbHZ.Items.Add(Me.SettingsButton2)
        Me.GrwcbHZ.Items.Add(Me.DataCleanButton)
        Me.GrwcbHZ.Label = "工作簿汇总"
        Me.GrwcbHZ.Name = "GrwcbHZ"
        '
        'SheetTidyButton
        '
        Me.SheetTidyButton.Label = "隐藏表格网格线"
        Me.SheetTidyButton.Name = "YCBG"
        '
        'FilterButton
        '
        Me.FilterButton.Label = "导出引导行"
        Me.FilterButton.Name = "DQYFZ"
        '
        'SettingsButton2
        '
        Me.SettingsButton2.Label = "折分指定区域"
        Me.SettingsButton2.Name = "ZFZKJQY"
        '
        'DataCleanButton
        '
        Me.DataCleanButton.Label = "表格区域隐藏"
        Me.DataCleanButton.Name = "bgQXYC"
        '
        'ExcelToolboxRibbon
        '
        Me.Name = "GNQ"
        Me.RibbonType = "Microsoft.Excel.Workbook"
        Me.Tabs.Add(Me.TAB1)
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' Not declared WithEvents, so no Handles clause can bind to this group.
    ''' </summary>
    Private GrwcbHZ As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents SheetTidyButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents DataCleanButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents PrintLayoutGroup As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents FormatButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ExportButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents HelpButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents RefreshButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ReportButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents FilterButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SettingsButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ColumnsButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ChartButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents AutoSaveToggle As Microsoft.Office.Tools.Ribbon.RibbonToggleButton

    Private Sub ExportButton_Click(sender As Object, e As RibbonControlEventArgs) Handles ExportButton.Click
        Dim iwg As Integer = Globals.ThisAddIn.Application.Workbooks.Count
        ' Runs backwards because closing a workbook removes it from Workbooks and moves the later
        ' indices down.
        For i As Integer = iwg To 1 Step -1
            ' Close with no arguments leaves Excel to ask about unsaved changes.
            If i < 1 Then Exit For Else Globals.ThisAddIn.Application.Workbooks(i).Close()
        Next
    End Sub

    Private Sub ShowInfoFormOnClick(sender As Object, e As RibbonControlEventArgs) Handles RefreshButton.Click
        Dim app As Microsoft.Office.Interop.Excel.Application
        app = Globals.ThisAddIn.Application
        app.Workbooks.Add()
    End Sub

    Private Sub ColumnsButton_Click(sender As Object, e As RibbonControlEventArgs) Handles ColumnsButton.Click
        ' This is the Excel Application, not a workbook window, so the next line restores the main
        ' Excel frame.
        Dim winSize = Globals.ThisAddIn.Application.ActiveWindow.Application

        winSize.WindowState = XlWindowState.xlNormal
        Dim I As Integer = -1000
        ' The Double result is rounded to Integer. With 4 windows the step is -250, giving Left
        ' values -1000, -1250, -1500, -1750. With 3 windows it is -333.
        Dim derta As Integer = I / Globals.ThisAddIn.Application.ActiveWindow.Application.Windows.Count
        For K As Integer = 1 To Globals.ThisAddIn.Application.ActiveWindow.Application.Windows.Count
            ' Each window is activated in turn, so the last window ends up active.
            winSize.Windows(K).Activate()
            winSize.Windows(K).Left = I


            I += derta
        Next
    End Sub
End Class
