Partial Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    '组件设计器要求
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        'Windows 窗体设计器支持所必需的
        If (Not container Is Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New(Globals.Factory.GetRibbonFactory())

        '无论直接调用此代码还是从 InitializeComponent 调用，都是
        '为会设计器支持所必需的。
        '不要使用代码编辑器修改它。
        InitializeComponent()

        AddHandler Me.去除两表共同行.Click, AddressOf Me.RemoveCommonRowsClick
        AddHandler Me.按共同列合并两表.Click, AddressOf Me.ShowVisibleForm
        AddHandler Me.公式套用.Click, AddressOf Me.ApplyFormulaClick
        AddHandler Me.表格比较.Click, AddressOf Me.OpenDialogForm
        AddHandler Me.隔行列求和.Click, AddressOf Me.ShowReportOrMessage
        AddHandler Me.FirstButton2.Click, AddressOf Me.ShowSummaryClick
        AddHandler Me.SecondButton2.Click, AddressOf Me.ShowSelectionClick
        AddHandler Me.ThirdButton2.Click, AddressOf Me.ThirdButtonClick
        AddHandler Me.FourthButton2.Click, AddressOf Me.ApplyNumberFormatClick
        AddHandler Me.FifthButton2.Click, AddressOf Me.ShowListClick
        AddHandler Me.SixthButton2.Click, AddressOf Me.CleanSelectedText
        AddHandler Me.MainGroup2.DialogLauncherClick, AddressOf Me.HideBgGroupOnMatch
        AddHandler Me.MenuButton.Click, AddressOf Me.MenuButtonClick

    End Sub

    '组件(MyBase.me)重写处置以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Overloads Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (Not components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    '对于设计器支持必需的方法 - 不要使用代码编辑器修改
    '此方法的内容。
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ExcelToolboxRibbon))
        Me.去除两表共同行 = Me.Factory.CreateRibbonButton
        Me.按共同列合并两表 = Me.Factory.CreateRibbonButton
        Me.隔行列求和 = Me.Factory.CreateRibbonButton
        Me.Separator1 = Me.Factory.CreateRibbonSeparator
        Me.FirstButton2 = Me.Factory.CreateRibbonButton
        Me.SecondButton2 = Me.Factory.CreateRibbonButton
        Me.ThirdButton2 = Me.Factory.CreateRibbonButton
        Me.FourthButton2 = Me.Factory.CreateRibbonButton
        Me.FifthButton2 = Me.Factory.CreateRibbonButton
        Me.SixthButton2 = Me.Factory.CreateRibbonButton
        Me.ExtraButton = Me.Factory.CreateRibbonButton
        Me.FolderDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.MainGroup2 = Me.Factory.CreateRibbonGroup
        Me.MenuButton = Me.Factory.CreateRibbonButton
        Me.RibbonGroup5 = Me.Factory.CreateRibbonGroup
        Me.公式套用 = Me.Factory.CreateRibbonButton
        Me.表格比较 = Me.Factory.CreateRibbonButton
        Me.Tab6 = Me.Factory.CreateRibbonTab
        Me.RibbonGroup7 = Me.Factory.CreateRibbonGroup
        Me.Tab6.SuspendLayout()
        Me.RibbonGroup7.SuspendLayout()
        '
        '去除两表共同行
        '
        Me.去除两表共同行.Label = "去除两表共同行"
        Me.去除两表共同行.Name = "去除两表共同行"
        '
        '按共同列合并两表
        '
        Me.按共同列合并两表.Label = "按共同列合并两表"
        Me.按共同列合并两表.Name = "按共同列合并两表"
        '
        '隔行列求和
        '
        Me.隔行列求和.Label = "隔行列求和"
        Me.隔行列求和.Name = "隔行列求和"
        '
        'Separator1
        '
        Me.Separator1.Name = "Separator1"
        '
        'FirstButton2
        '
        Me.FirstButton2.Label = "超链批量分离"
        Me.FirstButton2.Name = "FirstButton2"
        '
        'SecondButton2
        '
        Me.SecondButton2.Label = "物料编制"
        Me.SecondButton2.Name = "SecondButton2"
        '
        'ThirdButton2
        '
        Me.ThirdButton2.Label = "一起到校"
        Me.ThirdButton2.Name = "ThirdButton2"
        '
        'FourthButton2
        '
        Me.FourthButton2.Label = "分割工作表并重命名"
        Me.FourthButton2.Name = "FourthButton2"
        '
        'FifthButton2
        '
        Me.FifthButton2.Label = "按分类求和"
        Me.FifthButton2.Name = "FifthButton2"
        '
        'SixthButton2
        '
        Me.SixthButton2.Label = "分合并一起到校表"
        Me.SixthButton2.Name = "SixthButton2"
        '
        'ExtraButton
        '
        Me.ExtraButton.Enabled = False
        Me.ExtraButton.Label = "磁盘编号获取"
        Me.ExtraButton.Name = "ExtraButton"
        '
        'MainGroup2
        '
        Me.MainGroup2.Items.Add(Me.MenuButton)
        Me.MainGroup2.Label = "数据报告体系"
        Me.MainGroup2.Name = "MainGroup2"
        '
        'MenuButton
        '
        Me.MenuButton.Label = "建压缩包目录"
        Me.MenuButton.Name = "MenuButton"
        '
        'RibbonGroup5
        '
        Me.RibbonGroup5.Items.Add(Me.公式套用)
        Me.RibbonGroup5.Items.Add(Me.表格比较)
        Me.RibbonGroup5.Label = "Excel通用"
        Me.RibbonGroup5.Name = "RibbonGroup5"
        '
        '公式套用
        '
        Me.公式套用.Image = CType(resources.GetObject("公式套用.Image"), System.Drawing.Image)
        Me.公式套用.Label = "公式套用"
        Me.公式套用.Name = "公式套用"
        '
        '表格比较
        '
        Me.表格比较.Image = CType(resources.GetObject("表格比较.Image"), System.Drawing.Image)
        Me.表格比较.Label = "表格比较"
        Me.表格比较.Name = "表格比较"
        '
        'Tab6
        '
        Me.Tab6.ControlId.ControlIdType = Microsoft.Office.Tools.Ribbon.RibbonControlIdType.Office
        Me.Tab6.Groups.Add(Me.RibbonGroup7)
        Me.Tab6.Groups.Add(Me.RibbonGroup5)
        Me.Tab6.Groups.Add(Me.MainGroup2)
        Me.Tab6.Label = "我的工具"
        Me.Tab6.Name = "Tab6"
        '
        'RibbonGroup7
        '
        Me.RibbonGroup7.Items.Add(Me.FifthButton2)
        Me.RibbonGroup7.Items.Add(Me.隔行列求和)
        Me.RibbonGroup7.Items.Add(Me.ExtraButton)
        Me.RibbonGroup7.Items.Add(Me.FirstButton2)
        Me.RibbonGroup7.Items.Add(Me.SecondButton2)
        Me.RibbonGroup7.Items.Add(Me.ThirdButton2)
        Me.RibbonGroup7.Items.Add(Me.FourthButton2)
        Me.RibbonGroup7.Items.Add(Me.SixthButton2)
        Me.RibbonGroup7.Items.Add(Me.去除两表共同行)
        Me.RibbonGroup7.Items.Add(Me.按共同列合并两表)
        Me.RibbonGroup7.Label = "常用功能"
        Me.RibbonGroup7.Name = "RibbonGroup7"
        '
        'ExcelToolboxRibbon
        '
        Me.Name = "ExcelToolboxRibbon"
        Me.RibbonType = "Microsoft.Excel.Workbook"
        Me.Tabs.Add(Me.Tab6)
        Me.Tab6.ResumeLayout(False)
        Me.Tab6.PerformLayout()
        Me.RibbonGroup7.ResumeLayout(False)
        Me.RibbonGroup7.PerformLayout()

    End Sub
    Friend WithEvents 去除两表共同行 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 按共同列合并两表 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 公式套用 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 表格比较 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 隔行列求和 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Separator1 As Microsoft.Office.Tools.Ribbon.RibbonSeparator
    Friend WithEvents FirstButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SecondButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ThirdButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents FourthButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents FifthButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SixthButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ExtraButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents FolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents MainGroup2 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents MenuButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents RibbonGroup5 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents RibbonGroup7 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents Tab6 As Microsoft.Office.Tools.Ribbon.RibbonTab
End Class

Partial Class ThisRibbonCollection

    <System.Diagnostics.DebuggerNonUserCode()> _
    Friend ReadOnly Property ExcelToolboxRibbon() As ExcelToolboxRibbon
        Get
            Return Me.GetRibbon(Of ExcelToolboxRibbon)()
        End Get
    End Property
End Class
