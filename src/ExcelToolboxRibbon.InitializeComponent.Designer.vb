Option Explicit On

Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Private components As System.ComponentModel.IContainer
    ''' <summary>Shows or hides the add-in's task pane; ToolboxModule keeps it in step with the pane.</summary>
    Friend WithEvents DH As Microsoft.Office.Tools.Ribbon.RibbonToggleButton

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New(Globals.Factory.GetRibbonFactory())

        'This call is required by the designer. The controls' Click handlers are wired by the
        'Handles clauses in the handler files.
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()
        'Required for Windows.Forms Class Composition Designer support
        If (container IsNot Nothing) Then
            ' Adding to the container lets the container dispose this ribbon.
            container.Add(Me)
        End If

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If (disposing AndAlso Not Me.components Is Nothing) Then
                Me.components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim RibbonDialogLauncherImpl1 As Microsoft.Office.Tools.Ribbon.RibbonDialogLauncher = Me.Factory.CreateRibbonDialogLauncher
        Dim RibbonDialogLauncherImpl2 As Microsoft.Office.Tools.Ribbon.RibbonDialogLauncher = Me.Factory.CreateRibbonDialogLauncher
        Dim RibbonDialogLauncherImpl3 As Microsoft.Office.Tools.Ribbon.RibbonDialogLauncher = Me.Factory.CreateRibbonDialogLauncher
        Dim RibbonDialogLauncherImpl4 As Microsoft.Office.Tools.Ribbon.RibbonDialogLauncher = Me.Factory.CreateRibbonDialogLauncher
        Dim RibbonDialogLauncherImpl5 As Microsoft.Office.Tools.Ribbon.RibbonDialogLauncher = Me.Factory.CreateRibbonDialogLauncher
        Dim RibbonDialogLauncherImpl6 As Microsoft.Office.Tools.Ribbon.RibbonDialogLauncher = Me.Factory.CreateRibbonDialogLauncher
        Me.DH = Me.Factory.CreateRibbonToggleButton
        Me.DH.Name = "DH"
        Me.Tab1 = Me.Factory.CreateRibbonTab
        Me.LauncherGroup = Me.Factory.CreateRibbonGroup
        Me.MainToggleButton = Me.Factory.CreateRibbonToggleButton
        Me.SplitButtonTwo = Me.Factory.CreateRibbonSplitButton
        Me.InputButton = Me.Factory.CreateRibbonButton
        Me.Separator5 = Me.Factory.CreateRibbonSeparator
        Me.ClearButton2 = Me.Factory.CreateRibbonButton
        Me.DxButton = Me.Factory.CreateRibbonButton
        Me.BzButton = Me.Factory.CreateRibbonButton
        Me.FlButton = Me.Factory.CreateRibbonButton
        Me.Button4 = Me.Factory.CreateRibbonButton
        Me.Button5 = Me.Factory.CreateRibbonButton
        Me.Button7 = Me.Factory.CreateRibbonButton
        Me.Button14 = Me.Factory.CreateRibbonButton
        Me.Button11 = Me.Factory.CreateRibbonButton
        Me.Button13 = Me.Factory.CreateRibbonButton
        Me.Button10 = Me.Factory.CreateRibbonButton
        Me.Button9 = Me.Factory.CreateRibbonButton
        Me.Button19 = Me.Factory.CreateRibbonButton
        Me.表格套打 = Me.Factory.CreateRibbonButton
        Me.Button15 = Me.Factory.CreateRibbonButton
        Me.Button21 = Me.Factory.CreateRibbonButton
        Me.RunButton = Me.Factory.CreateRibbonButton
        Me.GeneralButton = Me.Factory.CreateRibbonButton
        Me.ExportButton2 = Me.Factory.CreateRibbonButton
        Me.从身份证号提取信息 = Me.Factory.CreateRibbonButton
        Me.单色打印 = Me.Factory.CreateRibbonButton
        Me.Separator8 = Me.Factory.CreateRibbonSeparator
        Me.Button1 = Me.Factory.CreateRibbonButton
        Me.区域文本重排 = Me.Factory.CreateRibbonButton
        Me.VbaAdminButton = Me.Factory.CreateRibbonButton
        Me.二维表转一维表 = Me.Factory.CreateRibbonButton
        Me.ActionButton = Me.Factory.CreateRibbonButton
        Me.公式助手 = Me.Factory.CreateRibbonButton
        Me.添加图片批注 = Me.Factory.CreateRibbonButton
        Me.带格式复制 = Me.Factory.CreateRibbonButton
        Me.Button2 = Me.Factory.CreateRibbonButton
        Me.Button3 = Me.Factory.CreateRibbonButton
        Me.SplitMenuButton = Me.Factory.CreateRibbonSplitButton
        Me.Button6 = Me.Factory.CreateRibbonButton
        Me.bReadVBA = Me.Factory.CreateRibbonButton
        Me.不改变引用复制公式 = Me.Factory.CreateRibbonButton
        Me.跨表提取行 = Me.Factory.CreateRibbonButton
        Me.Button17 = Me.Factory.CreateRibbonButton
        Me.Button20 = Me.Factory.CreateRibbonButton
        Me.Button22 = Me.Factory.CreateRibbonButton
        Me.Button23 = Me.Factory.CreateRibbonButton
        Me.QrCodeButton = Me.Factory.CreateRibbonButton
        Me.WsjtButton = Me.Factory.CreateRibbonButton
        Me.SplitButton3 = Me.Factory.CreateRibbonSplitButton
        Me.Button24 = Me.Factory.CreateRibbonButton
        Me.Button25 = Me.Factory.CreateRibbonButton
        Me.选区存储为图片 = Me.Factory.CreateRibbonButton
        Me.Button27 = Me.Factory.CreateRibbonButton
        Me.YJSZ = Me.Factory.CreateRibbonButton
        Me.SJRGL = Me.Factory.CreateRibbonButton
        Me.PTYJ = Me.Factory.CreateRibbonButton
        Me.rbFFYJ = Me.Factory.CreateRibbonButton
        Me.Button12 = Me.Factory.CreateRibbonButton
        Me.HZgroup = Me.Factory.CreateRibbonGroup
        Me.CopyButton = Me.Factory.CreateRibbonButton
        Me.SplitButton1 = Me.Factory.CreateRibbonSplitButton
        Me.SecondGallery = Me.Factory.CreateRibbonGallery
        Me.分类汇总 = Me.Factory.CreateRibbonButton
        Me.MergeButton2 = Me.Factory.CreateRibbonButton
        Me.SplitButton = Me.Factory.CreateRibbonButton
        Me.PasteButton = Me.Factory.CreateRibbonButton
        Me.MainButton = Me.Factory.CreateRibbonButton
        Me.SecondaryButton = Me.Factory.CreateRibbonButton
        Me.TertiaryButton2 = Me.Factory.CreateRibbonButton
        Me.Gallery1 = Me.Factory.CreateRibbonGallery
        Me.ThemeGallery = Me.Factory.CreateRibbonGallery
        Me.单表汇总 = Me.Factory.CreateRibbonButton
        Me.套表汇总 = Me.Factory.CreateRibbonButton
        Me.ExtraButtonOne = Me.Factory.CreateRibbonButton
        Me.ExtraButtonTwo = Me.Factory.CreateRibbonButton
        Me.超级合并单元格 = Me.Factory.CreateRibbonButton
        Me.撤销合并单元格 = Me.Factory.CreateRibbonButton
        Me.自动填充小计公式 = Me.Factory.CreateRibbonButton
        Me.提取两表共同行 = Me.Factory.CreateRibbonButton
        Me.ButtonEight = Me.Factory.CreateRibbonButton
        Me.ButtonNine = Me.Factory.CreateRibbonButton
        Me.ButtonTen = Me.Factory.CreateRibbonButton
        Me.CSgroup = Me.Factory.CreateRibbonGroup
        Me.FormatButton2 = Me.Factory.CreateRibbonButton
        Me.SortButton = Me.Factory.CreateRibbonButton
        Me.FilterButton3 = Me.Factory.CreateRibbonButton
        Me.ButtonFour = Me.Factory.CreateRibbonButton
        Me.ButtonFive = Me.Factory.CreateRibbonButton
        Me.ButtonSix = Me.Factory.CreateRibbonButton
        Me.ButtonSeven = Me.Factory.CreateRibbonButton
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
        Me.ButtonOne = Me.Factory.CreateRibbonButton
        Me.ButtonTwo = Me.Factory.CreateRibbonButton
        Me.ButtonThree = Me.Factory.CreateRibbonButton
        Me.GrwcbHZ = Me.Factory.CreateRibbonGroup
        Me.SheetTidyButton = Me.Factory.CreateRibbonButton
        Me.FilterButton = Me.Factory.CreateRibbonButton
        Me.SettingsButton2 = Me.Factory.CreateRibbonButton
        Me.DataCleanButton = Me.Factory.CreateRibbonButton
        Me.DialogGroup = Me.Factory.CreateRibbonGroup
        Me.PrimaryButton2 = Me.Factory.CreateRibbonButton
        Me.TertiaryButton3 = Me.Factory.CreateRibbonButton
        Me.OptionButton = Me.Factory.CreateRibbonButton
        Me.InfoButton = Me.Factory.CreateRibbonButton
        Me.ApplyButton = Me.Factory.CreateRibbonButton
        Me.CancelButton = Me.Factory.CreateRibbonButton
        Me.CloseButton = Me.Factory.CreateRibbonButton
        Me.SaveButton = Me.Factory.CreateRibbonButton
        Me.ResetButton = Me.Factory.CreateRibbonButton
        Me.BgGroup = Me.Factory.CreateRibbonGroup
        Me.SrButton = Me.Factory.CreateRibbonButton
        Me.SjzhButton = Me.Factory.CreateRibbonButton
        Me.ZhButton = Me.Factory.CreateRibbonButton
        Me.HzButton = Me.Factory.CreateRibbonButton
        Me.BgmlButton = Me.Factory.CreateRibbonButton
        Me.DcbgButton = Me.Factory.CreateRibbonButton
        Me.ToolsGroup2 = Me.Factory.CreateRibbonGroup
        Me.QuickToggleButton = Me.Factory.CreateRibbonToggleButton
        Me.PrimaryButton = Me.Factory.CreateRibbonButton
        Me.SecondaryToggleButton = Me.Factory.CreateRibbonToggleButton
        Me.MainSplitButton = Me.Factory.CreateRibbonSplitButton
        Me.SecondaryButton2 = Me.Factory.CreateRibbonButton
        Me.TertiaryButton = Me.Factory.CreateRibbonButton
        Me.VbaButton = Me.Factory.CreateRibbonButton
        Me.ExtraButton2 = Me.Factory.CreateRibbonButton
        Me.MenuSplitButton = Me.Factory.CreateRibbonSplitButton
        Me.MBTY = Me.Factory.CreateRibbonButton
        Me.MenuActionButton = Me.Factory.CreateRibbonButton
        Me.ToolsButton = Me.Factory.CreateRibbonButton
        Me.ToolsActionButton = Me.Factory.CreateRibbonButton
        Me.ToolsSplitButton = Me.Factory.CreateRibbonSplitButton
        Me.ShortcutButton = Me.Factory.CreateRibbonButton
        Me.WorkbookButton = Me.Factory.CreateRibbonButton
        Me.MainGroup = Me.Factory.CreateRibbonGroup
        Me.FirstButton = Me.Factory.CreateRibbonButton
        Me.SecondButton = Me.Factory.CreateRibbonButton
        Me.ThirdButton = Me.Factory.CreateRibbonButton
        Me.FourthButton = Me.Factory.CreateRibbonButton
        Me.FifthButton = Me.Factory.CreateRibbonButton
        Me.SixthButton = Me.Factory.CreateRibbonButton
        Me.SeventhButton = Me.Factory.CreateRibbonButton
        Me.EighthButton = Me.Factory.CreateRibbonButton
        Me.NinthButton = Me.Factory.CreateRibbonButton
        Me.TenthButton = Me.Factory.CreateRibbonButton
        Me.EleventhButton = Me.Factory.CreateRibbonButton
        Me.MergeSplitButton = Me.Factory.CreateRibbonSplitButton
        Me.MergeCellsButton = Me.Factory.CreateRibbonButton
        Me.QuickSortButton = Me.Factory.CreateRibbonButton
        Me.QuickFilterButton = Me.Factory.CreateRibbonButton
        Me.QuickSplitButton = Me.Factory.CreateRibbonSplitButton
        Me.HeaderButton = Me.Factory.CreateRibbonButton
        Me.HeaderSearchButton = Me.Factory.CreateRibbonButton
        Me.FirstActionButton = Me.Factory.CreateRibbonButton
        Me.SecondActionButton = Me.Factory.CreateRibbonButton
        Me.ThirdActionButton = Me.Factory.CreateRibbonButton
        Me.FourthActionButton = Me.Factory.CreateRibbonButton
        Me.ToolboxButtonFive = Me.Factory.CreateRibbonButton
        Me.ToolboxButtonSeven = Me.Factory.CreateRibbonButton
        Me.SecondaryButton3 = Me.Factory.CreateRibbonButton
        Me.PrimarySplitButton = Me.Factory.CreateRibbonSplitButton
        Me.SenaryButton = Me.Factory.CreateRibbonButton
        Me.SeptenaryButton = Me.Factory.CreateRibbonButton
        Me.OctonaryButton = Me.Factory.CreateRibbonButton
        Me.NonaryButton = Me.Factory.CreateRibbonButton
        Me.SecondarySplitButton = Me.Factory.CreateRibbonSplitButton
        Me.UtilityButton = Me.Factory.CreateRibbonButton
        Me.FinalButton = Me.Factory.CreateRibbonButton
        Me.ActionButton2 = Me.Factory.CreateRibbonButton
        Me.SecondaryButton4 = Me.Factory.CreateRibbonButton
        Me.ImportButton = Me.Factory.CreateRibbonButton
        Me.AboutButton = Me.Factory.CreateRibbonButton
        Me.ToggleOption2 = Me.Factory.CreateRibbonToggleButton
        Me.ToggleOption = Me.Factory.CreateRibbonToggleButton
        Me.SplitMenu = Me.Factory.CreateRibbonSplitButton
        Me.RefreshButton2 = Me.Factory.CreateRibbonButton
        Me.SettingsButton = Me.Factory.CreateRibbonButton
        Me.FormatSplitButton = Me.Factory.CreateRibbonSplitButton
        Me.ClearButton = Me.Factory.CreateRibbonButton
        Me.SheetButton = Me.Factory.CreateRibbonButton
        Me.RangeButton = Me.Factory.CreateRibbonButton
        Me.FilterButton2 = Me.Factory.CreateRibbonButton
        Me.SortButton2 = Me.Factory.CreateRibbonButton
        Me.MergeButton = Me.Factory.CreateRibbonButton
        Me.GeneralToolButton = Me.Factory.CreateRibbonButton
        Me.SplitToolButton = Me.Factory.CreateRibbonSplitButton
        Me.QuaternaryButton = Me.Factory.CreateRibbonButton
        Me.QuinaryButton = Me.Factory.CreateRibbonButton
        Me.SplitButtonOne = Me.Factory.CreateRibbonSplitButton
        Me.ToggleButton = Me.Factory.CreateRibbonToggleButton
        Me.ButtonEleven = Me.Factory.CreateRibbonButton
        Me.SheetTabButton = Me.Factory.CreateRibbonButton
        Me.Button29 = Me.Factory.CreateRibbonButton
        Me.Button28 = Me.Factory.CreateRibbonButton
        Me.Button31 = Me.Factory.CreateRibbonButton
        Me.Button32 = Me.Factory.CreateRibbonButton
        Me.Button30 = Me.Factory.CreateRibbonButton
        Me.Button33 = Me.Factory.CreateRibbonButton
        Me.另存为DBF文件 = Me.Factory.CreateRibbonButton
        Me.Button35 = Me.Factory.CreateRibbonButton
        Me.SplitButton4 = Me.Factory.CreateRibbonSplitButton
        Me.Separator3 = Me.Factory.CreateRibbonSeparator
        Me.Separator4 = Me.Factory.CreateRibbonSeparator
        Me.Separator9 = Me.Factory.CreateRibbonSeparator
        Me.SplitButton5 = Me.Factory.CreateRibbonSplitButton
        Me.Button26 = Me.Factory.CreateRibbonButton
        Me.Button34 = Me.Factory.CreateRibbonButton
        Me.Button36 = Me.Factory.CreateRibbonButton
        Me.Button37 = Me.Factory.CreateRibbonButton
        Me.Button38 = Me.Factory.CreateRibbonButton
        Me.bPLDY = Me.Factory.CreateRibbonButton
        Me.Button40 = Me.Factory.CreateRibbonButton
        Me.BatchButtonTwo = Me.Factory.CreateRibbonButton
        Me.批量去除受保护的视图 = Me.Factory.CreateRibbonButton
        Me.Button42 = Me.Factory.CreateRibbonButton
        Me.BatchButtonThree = Me.Factory.CreateRibbonButton
        Me.bPLDYword = Me.Factory.CreateRibbonButton
        Me.Button45 = Me.Factory.CreateRibbonButton
        Me.统一加减乘除 = Me.Factory.CreateRibbonButton
        Me.Button16 = Me.Factory.CreateRibbonButton
        Me.Button39 = Me.Factory.CreateRibbonButton
        Me.Mtab = Me.Factory.CreateRibbonToggleButton
        Me.ToggleQuickButton = Me.Factory.CreateRibbonToggleButton
        Me.VBAdm = Me.Factory.CreateRibbonButton
        Me.HJJ = Me.Factory.CreateRibbonButton
        Me.CS_GD = Me.Factory.CreateRibbonSplitButton
        Me.Button41 = Me.Factory.CreateRibbonButton
        Me.Button43 = Me.Factory.CreateRibbonButton
        Me.Button44 = Me.Factory.CreateRibbonButton
        Me.重组工作簿 = Me.Factory.CreateRibbonButton
        Me.Button46 = Me.Factory.CreateRibbonButton
        Me.Button47 = Me.Factory.CreateRibbonButton
        Me.Button48 = Me.Factory.CreateRibbonButton
        Me.Button49 = Me.Factory.CreateRibbonButton
        Me.Button50 = Me.Factory.CreateRibbonButton
        Me.Button51 = Me.Factory.CreateRibbonButton
        Me.Button52 = Me.Factory.CreateRibbonButton
        Me.Button53 = Me.Factory.CreateRibbonButton
        Me.Button54 = Me.Factory.CreateRibbonButton
        Me.Button55 = Me.Factory.CreateRibbonButton
        Me.ThirdToolButton = Me.Factory.CreateRibbonButton
        Me.FifthToolButton = Me.Factory.CreateRibbonButton
        Me.OptionToggle = Me.Factory.CreateRibbonToggleButton
        Me.QR = Me.Factory.CreateRibbonButton
        Me.Button56 = Me.Factory.CreateRibbonButton
        Me.SecondGroup = Me.Factory.CreateRibbonGroup
        Me.TwelfthButton = Me.Factory.CreateRibbonButton
        Me.Tab6 = Me.Factory.CreateRibbonTab
        Me.RibbonGroup7 = Me.Factory.CreateRibbonGroup
        Me.FifthButton2 = Me.Factory.CreateRibbonButton
        Me.隔行列求和 = Me.Factory.CreateRibbonButton
        Me.ExtraButton = Me.Factory.CreateRibbonButton
        Me.FirstButton2 = Me.Factory.CreateRibbonButton
        Me.SecondButton2 = Me.Factory.CreateRibbonButton
        Me.ThirdButton2 = Me.Factory.CreateRibbonButton
        Me.FourthButton2 = Me.Factory.CreateRibbonButton
        Me.SixthButton2 = Me.Factory.CreateRibbonButton
        Me.去除两表共同行 = Me.Factory.CreateRibbonButton
        Me.按共同列合并两表 = Me.Factory.CreateRibbonButton
        Me.RibbonGroup5 = Me.Factory.CreateRibbonGroup
        Me.公式套用 = Me.Factory.CreateRibbonButton
        Me.表格比较 = Me.Factory.CreateRibbonButton
        Me.MainGroup2 = Me.Factory.CreateRibbonGroup
        Me.MenuButton = Me.Factory.CreateRibbonButton
        Me.Separator1 = Me.Factory.CreateRibbonSeparator
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog
        Me.FolderDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.Tab1.SuspendLayout()
        Me.LauncherGroup.SuspendLayout()
        Me.SplitButtonTwo.SuspendLayout()
        Me.HZgroup.SuspendLayout()
        Me.SplitButton1.SuspendLayout()
        Me.CSgroup.SuspendLayout()
        Me.PrintLayoutGroup.SuspendLayout()
        Me.ToolsGroup.SuspendLayout()
        Me.GrwcbHZ.SuspendLayout()
        Me.DialogGroup.SuspendLayout()
        Me.BgGroup.SuspendLayout()
        Me.ToolsGroup2.SuspendLayout()
        Me.MainGroup.SuspendLayout()
        Me.SecondGroup.SuspendLayout()
        Me.Tab6.SuspendLayout()
        Me.RibbonGroup7.SuspendLayout()
        Me.RibbonGroup5.SuspendLayout()
        Me.MainGroup2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab1
        '
        Me.Tab1.Groups.Add(Me.LauncherGroup)
        Me.Tab1.Groups.Add(Me.HZgroup)
        Me.Tab1.Groups.Add(Me.CSgroup)
        Me.Tab1.Groups.Add(Me.PrintLayoutGroup)
        Me.Tab1.Groups.Add(Me.ToolsGroup)
        Me.Tab1.Groups.Add(Me.GrwcbHZ)
        Me.Tab1.Groups.Add(Me.DialogGroup)
        Me.Tab1.Groups.Add(Me.BgGroup)
        Me.Tab1.Groups.Add(Me.ToolsGroup2)
        Me.Tab1.Groups.Add(Me.MainGroup)
        Me.Tab1.Groups.Add(Me.SecondGroup)
        Me.Tab1.Label = "EXCEL必备工具箱"
        Me.Tab1.Name = "Tab1"
        '
        'LauncherGroup
        '
        Me.LauncherGroup.DialogLauncher = RibbonDialogLauncherImpl1
        Me.LauncherGroup.Items.Add(Me.MainToggleButton)
        Me.LauncherGroup.Items.Add(Me.SplitButtonTwo)
        Me.LauncherGroup.Items.Add(Me.RunButton)
        Me.LauncherGroup.Items.Add(Me.GeneralButton)
        Me.LauncherGroup.Items.Add(Me.ExportButton2)
        Me.LauncherGroup.Items.Add(Me.从身份证号提取信息)
        Me.LauncherGroup.Items.Add(Me.单色打印)
        Me.LauncherGroup.Items.Add(Me.Separator8)
        Me.LauncherGroup.Items.Add(Me.Button1)
        Me.LauncherGroup.Items.Add(Me.区域文本重排)
        Me.LauncherGroup.Items.Add(Me.VbaAdminButton)
        Me.LauncherGroup.Items.Add(Me.二维表转一维表)
        Me.LauncherGroup.Items.Add(Me.ActionButton)
        Me.LauncherGroup.Items.Add(Me.公式助手)
        Me.LauncherGroup.Items.Add(Me.添加图片批注)
        Me.LauncherGroup.Items.Add(Me.带格式复制)
        Me.LauncherGroup.Items.Add(Me.Button2)
        Me.LauncherGroup.Items.Add(Me.Button3)
        Me.LauncherGroup.Items.Add(Me.SplitMenuButton)
        Me.LauncherGroup.Items.Add(Me.Button6)
        Me.LauncherGroup.Items.Add(Me.bReadVBA)
        Me.LauncherGroup.Items.Add(Me.不改变引用复制公式)
        Me.LauncherGroup.Items.Add(Me.跨表提取行)
        Me.LauncherGroup.Items.Add(Me.Button17)
        Me.LauncherGroup.Items.Add(Me.Button20)
        Me.LauncherGroup.Items.Add(Me.Button22)
        Me.LauncherGroup.Items.Add(Me.Button23)
        Me.LauncherGroup.Items.Add(Me.QrCodeButton)
        Me.LauncherGroup.Items.Add(Me.WsjtButton)
        Me.LauncherGroup.Items.Add(Me.SplitButton3)
        Me.LauncherGroup.Items.Add(Me.Button24)
        Me.LauncherGroup.Items.Add(Me.Button25)
        Me.LauncherGroup.Items.Add(Me.选区存储为图片)
        Me.LauncherGroup.Items.Add(Me.Button27)
        Me.LauncherGroup.Items.Add(Me.YJSZ)
        Me.LauncherGroup.Items.Add(Me.SJRGL)
        Me.LauncherGroup.Items.Add(Me.PTYJ)
        Me.LauncherGroup.Items.Add(Me.rbFFYJ)
        Me.LauncherGroup.Items.Add(Me.Button12)
        Me.LauncherGroup.Label = "实用工具"
        Me.LauncherGroup.Name = "GrpGJX"
        '
        'MainToggleButton
        '
        Me.MainToggleButton.Label = "模板器"
        Me.MainToggleButton.Name = "Mbq"
        Me.MainToggleButton.ScreenTip = "需要输入点什么？"
        Me.MainToggleButton.ShowImage = True
        Me.MainToggleButton.SuperTip = "请将您需要重复录入的数据保存为模板"
        '
        'SplitButtonTwo
        '
        Me.SplitButtonTwo.Items.Add(Me.InputButton)
        Me.SplitButtonTwo.Items.Add(Me.Separator5)
        Me.SplitButtonTwo.Items.Add(Me.ClearButton2)
        Me.SplitButtonTwo.Items.Add(Me.DxButton)
        Me.SplitButtonTwo.Items.Add(Me.BzButton)
        Me.SplitButtonTwo.Items.Add(Me.FlButton)
        Me.SplitButtonTwo.Items.Add(Me.Button4)
        Me.SplitButtonTwo.Items.Add(Me.Button5)
        Me.SplitButtonTwo.Items.Add(Me.Button7)
        Me.SplitButtonTwo.Items.Add(Me.Button14)
        Me.SplitButtonTwo.Items.Add(Me.Button11)
        Me.SplitButtonTwo.Items.Add(Me.Button13)
        Me.SplitButtonTwo.Items.Add(Me.Button10)
        Me.SplitButtonTwo.Items.Add(Me.Button9)
        Me.SplitButtonTwo.Items.Add(Me.Button19)
        Me.SplitButtonTwo.Items.Add(Me.表格套打)
        Me.SplitButtonTwo.Items.Add(Me.Button15)
        Me.SplitButtonTwo.Items.Add(Me.Button21)
        Me.SplitButtonTwo.Label = "统一录入"
        Me.SplitButtonTwo.Name = "YJ"
        Me.SplitButtonTwo.ShowImage = True
        '
        'InputButton
        '
        Me.InputButton.Image = Global.EXCEL必备工具箱.My.Resources.Resources.插入行
        Me.InputButton.Label = "插入行"
        Me.InputButton.Name = "InputButton"
        Me.InputButton.ScreenTip = "统一录入收费"
        Me.InputButton.ShowImage = True
        Me.InputButton.SuperTip = "录入收费需要保证搞定和啥费用的准确性"
        '
        'Separator5
        '
        Me.Separator5.Name = "Separator5"
        '
        'ClearButton2
        '
        Me.ClearButton2.Image = Global.EXCEL必备工具箱.My.Resources.Resources.总表
        Me.ClearButton2.Label = "汇总表导出"
        Me.ClearButton2.Name = "TJHS"
        Me.ClearButton2.OfficeImageId = "ViewMacrosEdit"
        Me.ClearButton2.ShowImage = True
        '
        'DxButton
        '
        Me.DxButton.Image = Global.EXCEL必备工具箱.My.Resources.Resources.大学
        Me.DxButton.Label = "大学楼盘目录"
        Me.DxButton.Name = "csDX"
        '
        'BzButton
        '
        Me.BzButton.Image = Global.EXCEL必备工具箱.My.Resources.Resources.部长
        Me.BzButton.Label = "部长楼盘目录"
        Me.BzButton.Name = "csBZ"
        '
        'FlButton
        '
        Me.FlButton.Image = Global.EXCEL必备工具箱.My.Resources.Resources.房力
        Me.FlButton.Label = "房力楼盘目录"
        Me.FlButton.Name = "csFL"
        '
        'Button4
        '
        Me.Button4.Image = Global.EXCEL必备工具箱.My.Resources.Resources._上月台账
        Me.Button4.Label = "上月台帐"
        Me.Button4.Name = "Button4"
        '
        'Button5
        '
        Me.Button5.Image = Global.EXCEL必备工具箱.My.Resources.Resources.台账
        Me.Button5.Label = "新楼盘台账"
        Me.Button5.Name = "Button5"
        '
        'Button7
        '
        Me.Button7.Image = Global.EXCEL必备工具箱.My.Resources.Resources.台帐清单24
        Me.Button7.Label = "收费清单1"
        Me.Button7.Name = "Button7"
        '
        'Button14
        '
        Me.Button14.Image = Global.EXCEL必备工具箱.My.Resources.Resources.收费清单2
        Me.Button14.Label = "收费清单2"
        Me.Button14.Name = "Button14"
        '
        'Button11
        '
        Me.Button11.Image = Global.EXCEL必备工具箱.My.Resources.Resources.清单1
        Me.Button11.Label = "收费清单3"
        Me.Button11.Name = "Button11"
        '
        'Button13
        '
        Me.Button13.Image = Global.EXCEL必备工具箱.My.Resources.Resources.通知单
        Me.Button13.Label = "通知单"
        Me.Button13.Name = "Button13"
        '
        'Button10
        '
        Me.Button10.Image = Global.EXCEL必备工具箱.My.Resources.Resources.收费确认单
        Me.Button10.Label = "收费确认单"
        Me.Button10.Name = "Button10"
        '
        'Button9
        '
        Me.Button9.Image = Global.EXCEL必备工具箱.My.Resources.Resources.附件夹
        Me.Button9.Label = "附件发布"
        Me.Button9.Name = "Button9"
        '
        'Button19
        '
        Me.Button19.Image = Global.EXCEL必备工具箱.My.Resources.Resources.笔记本
        Me.Button19.Label = "数据比对"
        Me.Button19.Name = "Button19"
        '
        '表格套打
        '
        Me.表格套打.Image = Global.EXCEL必备工具箱.My.Resources.Resources.套打
        Me.表格套打.Label = "表格套打"
        Me.表格套打.Name = "表格套打"
        '
        'Button15
        '
        Me.Button15.Image = Global.EXCEL必备工具箱.My.Resources.Resources.定制维护
        Me.Button15.Label = "定制维护"
        Me.Button15.Name = "Button15"
        '
        'Button21
        '
        Me.Button21.Image = Global.EXCEL必备工具箱.My.Resources.Resources.自定义
        Me.Button21.Label = "自定义按钮"
        Me.Button21.Name = "Button21"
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
        '从身份证号提取信息
        '
        Me.从身份证号提取信息.Name = "从身份证号提取信息"
        '
        '单色打印
        '
        Me.单色打印.Name = "单色打印"
        '
        'Separator8
        '
        Me.Separator8.Name = "Separator8"
        '
        'Button1
        '
        Me.Button1.Name = "Button1"
        '
        '区域文本重排
        '
        Me.区域文本重排.Label = "区域文本重排"
        Me.区域文本重排.Name = "区域文本重排"
        Me.区域文本重排.ScreenTip = "对区域内的文本进行均匀排列"
        '
        'VbaAdminButton
        '
        Me.VbaAdminButton.Name = "VbaAdminButton"
        '
        '二维表转一维表
        '
        Me.二维表转一维表.Label = "二维表转一维表"
        Me.二维表转一维表.Name = "二维表转一维表"
        '
        'ActionButton
        '
        Me.ActionButton.Name = "ActionButton"
        '
        '公式助手
        '
        Me.公式助手.Name = "公式助手"
        '
        '添加图片批注
        '
        Me.添加图片批注.Name = "添加图片批注"
        '
        '带格式复制
        '
        Me.带格式复制.Name = "带格式复制"
        '
        'Button2
        '
        Me.Button2.Name = "Button2"
        '
        'Button3
        '
        Me.Button3.Name = "Button3"
        '
        'SplitMenuButton
        '
        Me.SplitMenuButton.Name = "SplitMenuButton"
        '
        'Button6
        '
        Me.Button6.Name = "Button6"
        '
        'bReadVBA
        '
        Me.bReadVBA.Name = "bReadVBA"
        '
        '不改变引用复制公式
        '
        Me.不改变引用复制公式.Name = "不改变引用复制公式"
        '
        '跨表提取行
        '
        Me.跨表提取行.Name = "跨表提取行"
        '
        'Button17
        '
        Me.Button17.Name = "Button17"
        '
        'Button20
        '
        Me.Button20.Name = "Button20"
        '
        'Button22
        '
        Me.Button22.Name = "Button22"
        '
        'Button23
        '
        Me.Button23.Name = "Button23"
        '
        'QrCodeButton
        '
        Me.QrCodeButton.Name = "QrCodeButton"
        '
        'WsjtButton
        '
        Me.WsjtButton.Name = "WsjtButton"
        '
        'SplitButton3
        '
        Me.SplitButton3.Name = "SplitButton3"
        '
        'Button24
        '
        Me.Button24.Name = "Button24"
        '
        'Button25
        '
        Me.Button25.Name = "Button25"
        '
        '选区存储为图片
        '
        Me.选区存储为图片.Label = "选区存储为图片"
        Me.选区存储为图片.Name = "选区存储为图片"
        '
        'Button27
        '
        Me.Button27.Name = "Button27"
        '
        'YJSZ
        '
        Me.YJSZ.Name = "YJSZ"
        '
        'SJRGL
        '
        Me.SJRGL.Label = "数据录入工具"
        Me.SJRGL.Name = "SJRGL"
        Me.SJRGL.OfficeImageId = "FormControlsInsertGallery"
        Me.SJRGL.ShowImage = True
        '
        'PTYJ
        '
        Me.PTYJ.Label = "便条邮件"
        Me.PTYJ.Name = "PTYJ"
        Me.PTYJ.OfficeImageId = "FormControlsInsertGallery"
        Me.PTYJ.ShowImage = True
        '
        'rbFFYJ
        '
        Me.rbFFYJ.Label = "发送邮件"
        Me.rbFFYJ.Name = "rbFFYJ"
        Me.rbFFYJ.OfficeImageId = "FormControlsInsertGallery"
        Me.rbFFYJ.ShowImage = True
        '
        'Button12
        '
        Me.Button12.Name = "Button12"
        '
        'HZgroup
        '
        Me.HZgroup.DialogLauncher = RibbonDialogLauncherImpl3
        Me.HZgroup.Items.Add(Me.CopyButton)
        Me.HZgroup.Items.Add(Me.SplitButton1)
        Me.HZgroup.Items.Add(Me.MergeButton2)
        Me.HZgroup.Items.Add(Me.SplitButton)
        Me.HZgroup.Items.Add(Me.PasteButton)
        Me.HZgroup.Items.Add(Me.MainButton)
        Me.HZgroup.Items.Add(Me.SecondaryButton)
        Me.HZgroup.Items.Add(Me.TertiaryButton2)
        Me.HZgroup.Items.Add(Me.Gallery1)
        Me.HZgroup.Items.Add(Me.ThemeGallery)
        Me.HZgroup.Items.Add(Me.单表汇总)
        Me.HZgroup.Items.Add(Me.套表汇总)
        Me.HZgroup.Items.Add(Me.ExtraButtonOne)
        Me.HZgroup.Items.Add(Me.ExtraButtonTwo)
        Me.HZgroup.Items.Add(Me.超级合并单元格)
        Me.HZgroup.Items.Add(Me.撤销合并单元格)
        Me.HZgroup.Items.Add(Me.自动填充小计公式)
        Me.HZgroup.Items.Add(Me.提取两表共同行)
        Me.HZgroup.Items.Add(Me.ButtonEight)
        Me.HZgroup.Items.Add(Me.ButtonNine)
        Me.HZgroup.Items.Add(Me.ButtonTen)
        Me.HZgroup.Label = "汇总版"
        Me.HZgroup.Name = "HZgroup"
        '
        'CopyButton
        '
        Me.CopyButton.Image = Global.EXCEL必备工具箱.My.Resources.Resources.总计
        Me.CopyButton.Label = "版本合并"
        Me.CopyButton.Name = "BBHB"
        Me.CopyButton.OfficeImageId = "TableCreate"
        Me.CopyButton.ScreenTip = "拆分版本合并"
        Me.CopyButton.ShowImage = True
        Me.CopyButton.SuperTip = "请根据当前选择的拆分样式选择合并样式"
        '
        'SplitButton1
        '
        Me.SplitButton1.Items.Add(Me.SecondGallery)
        Me.SplitButton1.Items.Add(Me.分类汇总)
        Me.SplitButton1.Image = Global.EXCEL必备工具箱.My.Resources.Resources.刷新
        Me.SplitButton1.Label = "数据刷新"
        Me.SplitButton1.Name = "SplitButton1"
        '
        'SecondGallery
        '
        Me.SecondGallery.Buttons.Add(Me.Factory.CreateRibbonButton)
        Me.SecondGallery.Buttons.Add(Me.Factory.CreateRibbonButton)
        Me.SecondGallery.Buttons.Add(Me.Factory.CreateRibbonButton)
        Me.SecondGallery.Buttons.Add(Me.Factory.CreateRibbonButton)
        Me.SecondGallery.Items.Add(Me.Factory.CreateRibbonGalleryItem)
        Me.SecondGallery.Items.Add(Me.Factory.CreateRibbonGalleryItem)
        Me.SecondGallery.Items.Add(Me.Factory.CreateRibbonGalleryItem)
        Me.SecondGallery.Items.Add(Me.Factory.CreateRibbonGalleryItem)
        Me.SecondGallery.Items.Add(Me.Factory.CreateRibbonGalleryItem)
        Me.SecondGallery.Items.Add(Me.Factory.CreateRibbonGalleryItem)
        Me.SecondGallery.Items.Add(Me.Factory.CreateRibbonGalleryItem)
        Me.SecondGallery.Items.Add(Me.Factory.CreateRibbonGalleryItem)
        Me.SecondGallery.Items.Add(Me.Factory.CreateRibbonGalleryItem)
        Me.SecondGallery.Items.Add(Me.Factory.CreateRibbonGalleryItem)
        Me.SecondGallery.ColumnCount = 4
        Me.SecondGallery.Description = "章节详细目录"
        Me.SecondGallery.Name = "SecondGallery"
        Me.SecondGallery.Tag = "一级"
        '
        '分类汇总
        '
        Me.分类汇总.Label = "分类汇总"
        Me.分类汇总.Name = "分类汇总"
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
        'PasteButton
        '
        Me.PasteButton.Label = "表格拆分 2代"
        Me.PasteButton.Name = "PasteButton"
        Me.PasteButton.OfficeImageId = "TablesSplit"
        Me.PasteButton.ShowImage = True
        '
        'MainButton
        '
        Me.MainButton.Name = "MainButton"
        '
        'SecondaryButton
        '
        Me.SecondaryButton.Name = "SecondaryButton"
        '
        'TertiaryButton2
        '
        Me.TertiaryButton2.Name = "TertiaryButton2"
        '
        'Gallery1
        '
        Me.Gallery1.Label = "更多工具："
        Me.Gallery1.Name = "Gallery1"
        '
        'ThemeGallery
        '
        Me.ThemeGallery.Name = "ThemeGallery"
        '
        '单表汇总
        '
        Me.单表汇总.Label = "批量多表汇总"
        Me.单表汇总.Name = "单表汇总"
        Me.单表汇总.OfficeImageId = "AutoSum"
        Me.单表汇总.ShowImage = True
        '
        '套表汇总
        '
        Me.套表汇总.Name = "套表汇总"
        '
        'ExtraButtonOne
        '
        Me.ExtraButtonOne.Name = "ExtraButtonOne"
        '
        'ExtraButtonTwo
        '
        Me.ExtraButtonTwo.Name = "ExtraButtonTwo"
        '
        '超级合并单元格
        '
        Me.超级合并单元格.Name = "超级合并单元格"
        '
        '撤销合并单元格
        '
        Me.撤销合并单元格.Label = "循环撤销合并(有待优化)"
        Me.撤销合并单元格.Name = "撤销合并单元格"
        '
        '自动填充小计公式
        '
        Me.自动填充小计公式.Name = "自动填充小计公式"
        '
        '提取两表共同行
        '
        Me.提取两表共同行.Name = "提取两表共同行"
        '
        'ButtonEight
        '
        Me.ButtonEight.Name = "ButtonEight"
        '
        'ButtonNine
        '
        Me.ButtonNine.Name = "ButtonNine"
        '
        'ButtonTen
        '
        Me.ButtonTen.Name = "ButtonTen"
        '
        'CSgroup
        '
        Me.CSgroup.DialogLauncher = RibbonDialogLauncherImpl2
        Me.CSgroup.Items.Add(Me.FormatButton2)
        Me.CSgroup.Items.Add(Me.SortButton)
        Me.CSgroup.Items.Add(Me.FilterButton3)
        Me.CSgroup.Items.Add(Me.ButtonFour)
        Me.CSgroup.Items.Add(Me.ButtonFive)
        Me.CSgroup.Items.Add(Me.ButtonSix)
        Me.CSgroup.Items.Add(Me.ButtonSeven)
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
        'ButtonFour
        '
        Me.ButtonFour.Name = "ButtonFour"
        '
        'ButtonFive
        '
        Me.ButtonFive.Name = "ButtonFive"
        '
        'ButtonSix
        '
        Me.ButtonSix.Name = "ButtonSix"
        '
        'ButtonSeven
        '
        Me.ButtonSeven.Name = "ButtonSeven"
        '
        'PrintLayoutGroup
        '
        Me.PrintLayoutGroup.DialogLauncher = RibbonDialogLauncherImpl4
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
        Me.ToolsGroup.DialogLauncher = RibbonDialogLauncherImpl5
        Me.ToolsGroup.Items.Add(Me.ReportButton)
        Me.ToolsGroup.Items.Add(Me.HelpButton)
        Me.ToolsGroup.Items.Add(Me.ChartButton)
        Me.ToolsGroup.Items.Add(Me.FormatButton)
        Me.ToolsGroup.Items.Add(Me.AutoSaveToggle)
        Me.ToolsGroup.Items.Add(Me.ButtonOne)
        Me.ToolsGroup.Items.Add(Me.ButtonTwo)
        Me.ToolsGroup.Items.Add(Me.ButtonThree)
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
        'ButtonOne
        '
        Me.ButtonOne.Name = "ButtonOne"
        '
        'ButtonTwo
        '
        Me.ButtonTwo.Name = "ButtonTwo"
        '
        'ButtonThree
        '
        Me.ButtonThree.Name = "ButtonThree"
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
        'DialogGroup
        '
        Me.DialogGroup.Items.Add(Me.PrimaryButton2)
        Me.DialogGroup.Items.Add(Me.TertiaryButton3)
        Me.DialogGroup.Items.Add(Me.OptionButton)
        Me.DialogGroup.Items.Add(Me.InfoButton)
        Me.DialogGroup.Items.Add(Me.ApplyButton)
        Me.DialogGroup.Items.Add(Me.CancelButton)
        Me.DialogGroup.Items.Add(Me.CloseButton)
        Me.DialogGroup.Items.Add(Me.SaveButton)
        Me.DialogGroup.Items.Add(Me.ResetButton)
        Me.DialogGroup.Name = "DialogGroup"
        '
        'PrimaryButton2
        '
        Me.PrimaryButton2.Name = "PrimaryButton2"
        '
        'TertiaryButton3
        '
        Me.TertiaryButton3.Name = "TertiaryButton3"
        '
        'OptionButton
        '
        Me.OptionButton.Name = "OptionButton"
        '
        'InfoButton
        '
        Me.InfoButton.Name = "InfoButton"
        '
        'ApplyButton
        '
        Me.ApplyButton.Name = "ApplyButton"
        '
        'CancelButton
        '
        Me.CancelButton.Name = "CancelButton"
        '
        'CloseButton
        '
        Me.CloseButton.Name = "CloseButton"
        '
        'SaveButton
        '
        Me.SaveButton.Name = "SaveButton"
        '
        'ResetButton
        '
        Me.ResetButton.Name = "ResetButton"
        '
        'BgGroup
        '
        Me.BgGroup.Items.Add(Me.SrButton)
        Me.BgGroup.Items.Add(Me.SjzhButton)
        Me.BgGroup.Items.Add(Me.ZhButton)
        Me.BgGroup.Items.Add(Me.HzButton)
        Me.BgGroup.Items.Add(Me.BgmlButton)
        Me.BgGroup.Items.Add(Me.DcbgButton)
        Me.BgGroup.Name = "BgGroup"
        '
        'SrButton
        '
        Me.SrButton.Name = "SrButton"
        '
        'SjzhButton
        '
        Me.SjzhButton.Name = "SjzhButton"
        '
        'ZhButton
        '
        Me.ZhButton.Name = "ZhButton"
        '
        'HzButton
        '
        Me.HzButton.Name = "HzButton"
        '
        'BgmlButton
        '
        Me.BgmlButton.Name = "BgmlButton"
        '
        'DcbgButton
        '
        Me.DcbgButton.Name = "DcbgButton"
        '
        'ToolsGroup2
        '
        Me.ToolsGroup2.Items.Add(Me.QuickToggleButton)
        Me.ToolsGroup2.Items.Add(Me.PrimaryButton)
        Me.ToolsGroup2.Items.Add(Me.SecondaryToggleButton)
        Me.ToolsGroup2.Items.Add(Me.MainSplitButton)
        Me.ToolsGroup2.Items.Add(Me.SecondaryButton2)
        Me.ToolsGroup2.Items.Add(Me.TertiaryButton)
        Me.ToolsGroup2.Items.Add(Me.VbaButton)
        Me.ToolsGroup2.Items.Add(Me.ExtraButton2)
        Me.ToolsGroup2.Items.Add(Me.MenuSplitButton)
        Me.ToolsGroup2.Items.Add(Me.MBTY)
        Me.ToolsGroup2.Items.Add(Me.MenuActionButton)
        Me.ToolsGroup2.Items.Add(Me.ToolsButton)
        Me.ToolsGroup2.Items.Add(Me.ToolsActionButton)
        Me.ToolsGroup2.Items.Add(Me.ToolsSplitButton)
        Me.ToolsGroup2.Items.Add(Me.ShortcutButton)
        Me.ToolsGroup2.Items.Add(Me.WorkbookButton)
        Me.ToolsGroup2.Name = "ToolsGroup2"
        '
        'QuickToggleButton
        '
        Me.QuickToggleButton.Name = "QuickToggleButton"
        '
        'PrimaryButton
        '
        Me.PrimaryButton.Name = "PrimaryButton"
        '
        'SecondaryToggleButton
        '
        Me.SecondaryToggleButton.Name = "SecondaryToggleButton"
        '
        'MainSplitButton
        '
        Me.MainSplitButton.Name = "MainSplitButton"
        '
        'SecondaryButton2
        '
        Me.SecondaryButton2.Name = "SecondaryButton2"
        '
        'TertiaryButton
        '
        Me.TertiaryButton.Name = "TertiaryButton"
        '
        'VbaButton
        '
        Me.VbaButton.Name = "VbaButton"
        '
        'ExtraButton2
        '
        Me.ExtraButton2.Name = "ExtraButton2"
        '
        'MenuSplitButton
        '
        Me.MenuSplitButton.Name = "MenuSplitButton"
        '
        'MBTY
        '
        Me.MBTY.Name = "MBTY"
        '
        'MenuActionButton
        '
        Me.MenuActionButton.Name = "MenuActionButton"
        '
        'ToolsButton
        '
        Me.ToolsButton.Name = "ToolsButton"
        '
        'ToolsActionButton
        '
        Me.ToolsActionButton.Name = "ToolsActionButton"
        '
        'ToolsSplitButton
        '
        Me.ToolsSplitButton.Name = "ToolsSplitButton"
        '
        'ShortcutButton
        '
        Me.ShortcutButton.Name = "ShortcutButton"
        '
        'WorkbookButton
        '
        Me.WorkbookButton.Name = "WorkbookButton"
        '
        'MainGroup
        '
        Me.MainGroup.Items.Add(Me.FirstButton)
        Me.MainGroup.Items.Add(Me.SecondButton)
        Me.MainGroup.Items.Add(Me.ThirdButton)
        Me.MainGroup.Items.Add(Me.FourthButton)
        Me.MainGroup.Items.Add(Me.FifthButton)
        Me.MainGroup.Items.Add(Me.SixthButton)
        Me.MainGroup.Items.Add(Me.SeventhButton)
        Me.MainGroup.Items.Add(Me.EighthButton)
        Me.MainGroup.Items.Add(Me.NinthButton)
        Me.MainGroup.Items.Add(Me.TenthButton)
        Me.MainGroup.Items.Add(Me.EleventhButton)
        Me.MainGroup.Items.Add(Me.MergeSplitButton)
        Me.MainGroup.Items.Add(Me.MergeCellsButton)
        Me.MainGroup.Items.Add(Me.QuickSortButton)
        Me.MainGroup.Items.Add(Me.QuickFilterButton)
        Me.MainGroup.Items.Add(Me.QuickSplitButton)
        Me.MainGroup.Items.Add(Me.HeaderButton)
        Me.MainGroup.Items.Add(Me.HeaderSearchButton)
        Me.MainGroup.Items.Add(Me.FirstActionButton)
        Me.MainGroup.Items.Add(Me.SecondActionButton)
        Me.MainGroup.Items.Add(Me.ThirdActionButton)
        Me.MainGroup.Items.Add(Me.FourthActionButton)
        Me.MainGroup.Items.Add(Me.ToolboxButtonFive)
        Me.MainGroup.Items.Add(Me.ToolboxButtonSeven)
        Me.MainGroup.Items.Add(Me.SecondaryButton3)
        Me.MainGroup.Items.Add(Me.PrimarySplitButton)
        Me.MainGroup.Items.Add(Me.SenaryButton)
        Me.MainGroup.Items.Add(Me.SeptenaryButton)
        Me.MainGroup.Items.Add(Me.OctonaryButton)
        Me.MainGroup.Items.Add(Me.NonaryButton)
        Me.MainGroup.Items.Add(Me.SecondarySplitButton)
        Me.MainGroup.Items.Add(Me.UtilityButton)
        Me.MainGroup.Items.Add(Me.FinalButton)
        Me.MainGroup.Items.Add(Me.ActionButton2)
        Me.MainGroup.Items.Add(Me.SecondaryButton4)
        Me.MainGroup.Items.Add(Me.ImportButton)
        Me.MainGroup.Items.Add(Me.AboutButton)
        Me.MainGroup.Items.Add(Me.ToggleOption2)
        Me.MainGroup.Items.Add(Me.ToggleOption)
        Me.MainGroup.Items.Add(Me.SplitMenu)
        Me.MainGroup.Items.Add(Me.RefreshButton2)
        Me.MainGroup.Items.Add(Me.SettingsButton)
        Me.MainGroup.Items.Add(Me.FormatSplitButton)
        Me.MainGroup.Items.Add(Me.ClearButton)
        Me.MainGroup.Items.Add(Me.SheetButton)
        Me.MainGroup.Items.Add(Me.RangeButton)
        Me.MainGroup.Items.Add(Me.FilterButton2)
        Me.MainGroup.Items.Add(Me.SortButton2)
        Me.MainGroup.Items.Add(Me.MergeButton)
        Me.MainGroup.Items.Add(Me.GeneralToolButton)
        Me.MainGroup.Items.Add(Me.SplitToolButton)
        Me.MainGroup.Items.Add(Me.QuaternaryButton)
        Me.MainGroup.Items.Add(Me.QuinaryButton)
        Me.MainGroup.Items.Add(Me.SplitButtonOne)
        Me.MainGroup.Items.Add(Me.ToggleButton)
        Me.MainGroup.Items.Add(Me.ButtonEleven)
        Me.MainGroup.Items.Add(Me.SheetTabButton)
        Me.MainGroup.Items.Add(Me.Button29)
        Me.MainGroup.Items.Add(Me.Button28)
        Me.MainGroup.Items.Add(Me.Button31)
        Me.MainGroup.Items.Add(Me.Button32)
        Me.MainGroup.Items.Add(Me.Button30)
        Me.MainGroup.Items.Add(Me.Button33)
        Me.MainGroup.Items.Add(Me.另存为DBF文件)
        Me.MainGroup.Items.Add(Me.Button35)
        Me.MainGroup.Items.Add(Me.SplitButton4)
        Me.MainGroup.Items.Add(Me.Separator3)
        Me.MainGroup.Items.Add(Me.Separator4)
        Me.MainGroup.Items.Add(Me.Separator9)
        Me.MainGroup.Items.Add(Me.SplitButton5)
        Me.MainGroup.Items.Add(Me.Button26)
        Me.MainGroup.Items.Add(Me.Button34)
        Me.MainGroup.Items.Add(Me.Button36)
        Me.MainGroup.Items.Add(Me.Button37)
        Me.MainGroup.Items.Add(Me.Button38)
        Me.MainGroup.Items.Add(Me.bPLDY)
        Me.MainGroup.Items.Add(Me.Button40)
        Me.MainGroup.Items.Add(Me.BatchButtonTwo)
        Me.MainGroup.Items.Add(Me.批量去除受保护的视图)
        Me.MainGroup.Items.Add(Me.Button42)
        Me.MainGroup.Items.Add(Me.BatchButtonThree)
        Me.MainGroup.Items.Add(Me.bPLDYword)
        Me.MainGroup.Items.Add(Me.Button45)
        Me.MainGroup.Items.Add(Me.统一加减乘除)
        Me.MainGroup.Items.Add(Me.Button16)
        Me.MainGroup.Items.Add(Me.Button39)
        Me.MainGroup.Items.Add(Me.Mtab)
        Me.MainGroup.Items.Add(Me.ToggleQuickButton)
        Me.MainGroup.Items.Add(Me.VBAdm)
        Me.MainGroup.Items.Add(Me.HJJ)
        Me.MainGroup.Items.Add(Me.CS_GD)
        Me.MainGroup.Items.Add(Me.Button41)
        Me.MainGroup.Items.Add(Me.Button43)
        Me.MainGroup.Items.Add(Me.Button44)
        Me.MainGroup.Items.Add(Me.重组工作簿)
        Me.MainGroup.Items.Add(Me.Button46)
        Me.MainGroup.Items.Add(Me.Button47)
        Me.MainGroup.Items.Add(Me.Button48)
        Me.MainGroup.Items.Add(Me.Button49)
        Me.MainGroup.Items.Add(Me.Button50)
        Me.MainGroup.Items.Add(Me.Button51)
        Me.MainGroup.Items.Add(Me.Button52)
        Me.MainGroup.Items.Add(Me.Button53)
        Me.MainGroup.Items.Add(Me.Button54)
        Me.MainGroup.Items.Add(Me.Button55)
        Me.MainGroup.Items.Add(Me.ThirdToolButton)
        Me.MainGroup.Items.Add(Me.FifthToolButton)
        Me.MainGroup.Items.Add(Me.OptionToggle)
        Me.MainGroup.Items.Add(Me.QR)
        Me.MainGroup.Items.Add(Me.Button56)
        Me.MainGroup.Name = "MainGroup"
        '
        'FirstButton
        '
        Me.FirstButton.Name = "FirstButton"
        '
        'SecondButton
        '
        Me.SecondButton.Name = "SecondButton"
        '
        'ThirdButton
        '
        Me.ThirdButton.Name = "ThirdButton"
        '
        'FourthButton
        '
        Me.FourthButton.Name = "FourthButton"
        '
        'FifthButton
        '
        Me.FifthButton.Name = "FifthButton"
        '
        'SixthButton
        '
        Me.SixthButton.Name = "SixthButton"
        '
        'SeventhButton
        '
        Me.SeventhButton.Name = "SeventhButton"
        '
        'EighthButton
        '
        Me.EighthButton.Name = "EighthButton"
        '
        'NinthButton
        '
        Me.NinthButton.Name = "NinthButton"
        '
        'TenthButton
        '
        Me.TenthButton.Name = "TenthButton"
        '
        'EleventhButton
        '
        Me.EleventhButton.Name = "EleventhButton"
        '
        'MergeSplitButton
        '
        Me.MergeSplitButton.Name = "MergeSplitButton"
        '
        'MergeCellsButton
        '
        Me.MergeCellsButton.Name = "MergeCellsButton"
        '
        'QuickSortButton
        '
        Me.QuickSortButton.Name = "QuickSortButton"
        '
        'QuickFilterButton
        '
        Me.QuickFilterButton.Name = "QuickFilterButton"
        '
        'QuickSplitButton
        '
        Me.QuickSplitButton.Name = "QuickSplitButton"
        '
        'HeaderButton
        '
        Me.HeaderButton.Name = "HeaderButton"
        '
        'HeaderSearchButton
        '
        Me.HeaderSearchButton.Name = "HeaderSearchButton"
        '
        'FirstActionButton
        '
        Me.FirstActionButton.Name = "FirstActionButton"
        '
        'SecondActionButton
        '
        Me.SecondActionButton.Label = "中文小写转大写"
        Me.SecondActionButton.Name = "csBZ"
        Me.SecondActionButton.ShowImage = True
        '
        'ThirdActionButton
        '
        Me.ThirdActionButton.Label = "中文大写转小写"
        Me.ThirdActionButton.Name = "csDX"
        Me.ThirdActionButton.ShowImage = True
        '
        'FourthActionButton
        '
        Me.FourthActionButton.Label = "日期转数字"
        Me.FourthActionButton.Name = "csSR"
        Me.FourthActionButton.ShowImage = True
        '
        'ToolboxButtonFive
        '
        Me.ToolboxButtonFive.Name = "ToolboxButtonFive"
        '
        'ToolboxButtonSeven
        '
        Me.ToolboxButtonSeven.Name = "ToolboxButtonSeven"
        '
        'SecondaryButton3
        '
        Me.SecondaryButton3.Name = "SecondaryButton3"
        '
        'PrimarySplitButton
        '
        Me.PrimarySplitButton.Name = "PrimarySplitButton"
        '
        'SenaryButton
        '
        Me.SenaryButton.Name = "SenaryButton"
        '
        'SeptenaryButton
        '
        Me.SeptenaryButton.Name = "SeptenaryButton"
        '
        'OctonaryButton
        '
        Me.OctonaryButton.Name = "OctonaryButton"
        '
        'NonaryButton
        '
        Me.NonaryButton.Name = "NonaryButton"
        '
        'SecondarySplitButton
        '
        Me.SecondarySplitButton.Name = "SecondarySplitButton"
        '
        'UtilityButton
        '
        Me.UtilityButton.Name = "UtilityButton"
        '
        'FinalButton
        '
        Me.FinalButton.Name = "FinalButton"
        '
        'ActionButton2
        '
        Me.ActionButton2.Name = "ActionButton2"
        '
        'SecondaryButton4
        '
        Me.SecondaryButton4.Name = "SecondaryButton4"
        '
        'ImportButton
        '
        Me.ImportButton.Name = "ImportButton"
        '
        'AboutButton
        '
        Me.AboutButton.Name = "AboutButton"
        '
        'ToggleOption2
        '
        Me.ToggleOption2.Name = "ToggleOption2"
        '
        'ToggleOption
        '
        Me.ToggleOption.Name = "ToggleOption"
        '
        'SplitMenu
        '
        Me.SplitMenu.Name = "SplitMenu"
        '
        'RefreshButton2
        '
        Me.RefreshButton2.Name = "RefreshButton2"
        '
        'SettingsButton
        '
        Me.SettingsButton.Name = "SettingsButton"
        '
        'FormatSplitButton
        '
        Me.FormatSplitButton.Name = "FormatSplitButton"
        '
        'ClearButton
        '
        Me.ClearButton.Name = "ClearButton"
        '
        'SheetButton
        '
        Me.SheetButton.Name = "SheetButton"
        '
        'RangeButton
        '
        Me.RangeButton.Name = "RangeButton"
        '
        'FilterButton2
        '
        Me.FilterButton2.Name = "FilterButton2"
        '
        'SortButton2
        '
        Me.SortButton2.Name = "SortButton2"
        '
        'MergeButton
        '
        Me.MergeButton.Name = "MergeButton"
        '
        'GeneralToolButton
        '
        Me.GeneralToolButton.Name = "GeneralToolButton"
        '
        'SplitToolButton
        '
        Me.SplitToolButton.Name = "SplitToolButton"
        '
        'QuaternaryButton
        '
        Me.QuaternaryButton.Name = "QuaternaryButton"
        '
        'QuinaryButton
        '
        Me.QuinaryButton.Name = "QuinaryButton"
        '
        'SplitButtonOne
        '
        Me.SplitButtonOne.Name = "SplitButtonOne"
        '
        'ToggleButton
        '
        Me.ToggleButton.Name = "ToggleButton"
        '
        'ButtonEleven
        '
        Me.ButtonEleven.Name = "ButtonEleven"
        '
        'SheetTabButton
        '
        Me.SheetTabButton.Name = "SheetTabButton"
        '
        'Button29
        '
        Me.Button29.Name = "Button29"
        '
        'Button28
        '
        Me.Button28.Name = "Button28"
        '
        'Button31
        '
        Me.Button31.Name = "Button31"
        '
        'Button32
        '
        Me.Button32.Name = "Button32"
        '
        'Button30
        '
        Me.Button30.Name = "Button30"
        '
        'Button33
        '
        Me.Button33.Name = "Button33"
        '
        '另存为DBF文件
        '
        Me.另存为DBF文件.Label = "另存为DBF文件"
        Me.另存为DBF文件.Name = "另存为DBF文件"
        '
        'Button35
        '
        Me.Button35.Name = "Button35"
        '
        'SplitButton4
        '
        Me.SplitButton4.Name = "SplitButton4"
        '
        'Separator3
        '
        Me.Separator3.Name = "Separator3"
        '
        'Separator4
        '
        Me.Separator4.Name = "Separator4"
        '
        'Separator9
        '
        Me.Separator9.Name = "Separator9"
        '
        'SplitButton5
        '
        Me.SplitButton5.Name = "SplitButton5"
        '
        'Button26
        '
        Me.Button26.Name = "Button26"
        '
        'Button34
        '
        Me.Button34.Name = "Button34"
        '
        'Button36
        '
        Me.Button36.Name = "Button36"
        '
        'Button37
        '
        Me.Button37.Name = "Button37"
        '
        'Button38
        '
        Me.Button38.Name = "Button38"
        '
        'bPLDY
        '
        Me.bPLDY.Name = "bPLDY"
        '
        'Button40
        '
        Me.Button40.Name = "Button40"
        '
        'BatchButtonTwo
        '
        Me.BatchButtonTwo.Name = "BatchButtonTwo"
        '
        '批量去除受保护的视图
        '
        Me.批量去除受保护的视图.Name = "批量去除受保护的视图"
        '
        'Button42
        '
        Me.Button42.Name = "Button42"
        '
        'BatchButtonThree
        '
        Me.BatchButtonThree.Name = "BatchButtonThree"
        '
        'bPLDYword
        '
        Me.bPLDYword.Name = "bPLDYword"
        '
        'Button45
        '
        Me.Button45.Name = "Button45"
        '
        '统一加减乘除
        '
        Me.统一加减乘除.Name = "统一加减乘除"
        '
        'Button16
        '
        Me.Button16.Name = "Button16"
        '
        'Button39
        '
        Me.Button39.Name = "Button39"
        '
        'Mtab
        '
        Me.Mtab.Name = "Mtab"
        '
        'ToggleQuickButton
        '
        Me.ToggleQuickButton.Name = "ToggleQuickButton"
        '
        'VBAdm
        '
        Me.VBAdm.Name = "VBAdm"
        '
        'HJJ
        '
        Me.HJJ.Name = "HJJ"
        '
        'CS_GD
        '
        Me.CS_GD.Name = "CS_GD"
        '
        'Button41
        '
        Me.Button41.Name = "Button41"
        '
        'Button43
        '
        Me.Button43.Name = "Button43"
        '
        'Button44
        '
        Me.Button44.Name = "Button44"
        '
        '重组工作簿
        '
        Me.重组工作簿.Name = "重组工作簿"
        '
        'Button46
        '
        Me.Button46.Name = "Button46"
        '
        'Button47
        '
        Me.Button47.Name = "Button47"
        '
        'Button48
        '
        Me.Button48.Name = "Button48"
        '
        'Button49
        '
        Me.Button49.Name = "Button49"
        '
        'Button50
        '
        Me.Button50.Name = "Button50"
        '
        'Button51
        '
        Me.Button51.Name = "Button51"
        '
        'Button52
        '
        Me.Button52.Name = "Button52"
        '
        'Button53
        '
        Me.Button53.Name = "Button53"
        '
        'Button54
        '
        Me.Button54.Name = "Button54"
        '
        'Button55
        '
        Me.Button55.Name = "Button55"
        '
        'ThirdToolButton
        '
        Me.ThirdToolButton.Name = "ThirdToolButton"
        '
        'FifthToolButton
        '
        Me.FifthToolButton.Name = "FifthToolButton"
        '
        'OptionToggle
        '
        Me.OptionToggle.Name = "OptionToggle"
        '
        'QR
        '
        Me.QR.Name = "QR"
        '
        'Button56
        '
        Me.Button56.Name = "Button56"
        '
        'SecondGroup
        '
        Me.SecondGroup.Items.Add(Me.TwelfthButton)
        Me.SecondGroup.Name = "SecondGroup"
        '
        'TwelfthButton
        '
        Me.TwelfthButton.Name = "TwelfthButton"
        '
        'Tab6
        '
        Me.Tab6.Groups.Add(Me.RibbonGroup7)
        Me.Tab6.Groups.Add(Me.RibbonGroup5)
        Me.Tab6.Groups.Add(Me.MainGroup2)
        Me.Tab6.ControlId.ControlIdType = Microsoft.Office.Tools.Ribbon.RibbonControlIdType.Office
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
        'FifthButton2
        '
        Me.FifthButton2.Label = "按分类求和"
        Me.FifthButton2.Name = "FifthButton2"
        '
        '隔行列求和
        '
        Me.隔行列求和.Label = "隔行列求和"
        Me.隔行列求和.Name = "隔行列求和"
        '
        'ExtraButton
        '
        Me.ExtraButton.Enabled = False
        Me.ExtraButton.Label = "磁盘编号获取"
        Me.ExtraButton.Name = "ExtraButton"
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
        'SixthButton2
        '
        Me.SixthButton2.Label = "分合并一起到校表"
        Me.SixthButton2.Name = "SixthButton2"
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
        'RibbonGroup5
        '
        Me.RibbonGroup5.Items.Add(Me.公式套用)
        Me.RibbonGroup5.Items.Add(Me.表格比较)
        Me.RibbonGroup5.Label = "Excel通用"
        Me.RibbonGroup5.Name = "RibbonGroup5"
        '
        '公式套用
        '
        Me.公式套用.Label = "公式套用"
        Me.公式套用.Name = "公式套用"
        '
        '表格比较
        '
        Me.表格比较.Label = "表格比较"
        Me.表格比较.Name = "表格比较"
        '
        'MainGroup2
        '
        Me.MainGroup2.DialogLauncher = RibbonDialogLauncherImpl6
        Me.MainGroup2.Items.Add(Me.MenuButton)
        Me.MainGroup2.Items.Add(Me.Separator1)
        Me.MainGroup2.Label = "数据报告体系"
        Me.MainGroup2.Name = "MainGroup2"
        '
        'MenuButton
        '
        Me.MenuButton.Label = "建压缩包目录"
        Me.MenuButton.Name = "MenuButton"
        '
        'Separator1
        '
        Me.Separator1.Name = "Separator1"
        '
        'ExcelToolboxRibbon
        '
        Me.Name = "ExcelToolboxRibbon"
        Me.RibbonType = "Microsoft.Excel.Workbook"
        Me.Tabs.Add(Me.Tab1)
        Me.Tabs.Add(Me.Tab6)
        Me.Tab1.ResumeLayout(False)
        Me.Tab1.PerformLayout()
        Me.LauncherGroup.ResumeLayout(False)
        Me.LauncherGroup.PerformLayout()
        Me.SplitButtonTwo.ResumeLayout(False)
        Me.SplitButtonTwo.PerformLayout()
        Me.HZgroup.ResumeLayout(False)
        Me.HZgroup.PerformLayout()
        Me.SplitButton1.ResumeLayout(False)
        Me.SplitButton1.PerformLayout()
        Me.CSgroup.ResumeLayout(False)
        Me.CSgroup.PerformLayout()
        Me.PrintLayoutGroup.ResumeLayout(False)
        Me.PrintLayoutGroup.PerformLayout()
        Me.ToolsGroup.ResumeLayout(False)
        Me.ToolsGroup.PerformLayout()
        Me.GrwcbHZ.ResumeLayout(False)
        Me.GrwcbHZ.PerformLayout()
        Me.DialogGroup.ResumeLayout(False)
        Me.DialogGroup.PerformLayout()
        Me.BgGroup.ResumeLayout(False)
        Me.BgGroup.PerformLayout()
        Me.ToolsGroup2.ResumeLayout(False)
        Me.ToolsGroup2.PerformLayout()
        Me.MainGroup.ResumeLayout(False)
        Me.MainGroup.PerformLayout()
        Me.SecondGroup.ResumeLayout(False)
        Me.SecondGroup.PerformLayout()
        Me.Tab6.ResumeLayout(False)
        Me.Tab6.PerformLayout()
        Me.RibbonGroup7.ResumeLayout(False)
        Me.RibbonGroup7.PerformLayout()
        Me.RibbonGroup5.ResumeLayout(False)
        Me.RibbonGroup5.PerformLayout()
        Me.MainGroup2.ResumeLayout(False)
        Me.MainGroup2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LauncherGroup As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents MainToggleButton As Microsoft.Office.Tools.Ribbon.RibbonToggleButton
    Friend WithEvents SplitButtonTwo As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents InputButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ClearButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents DxButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents BzButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents FlButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button7 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button13 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button10 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 表格套打 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button15 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents CopyButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SecondGallery As Microsoft.Office.Tools.Ribbon.RibbonGallery
    Friend WithEvents ThirdToolButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents FifthToolButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents OptionToggle As Microsoft.Office.Tools.Ribbon.RibbonToggleButton

End Class
