Imports Microsoft.Office.Tools.Ribbon

''' <summary>
''' Ribbon for Excel workbooks (RibbonType is set in InitializeComponent) that holds five tool
''' groups on TabHome.
''' </summary>
Public Class ToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    ''' <summary>
    ''' Builds an Excel workbook ribbon tab of five groups and supplies three click handlers that
    ''' each open a window. The parameterless constructor hands the ribbon factory to the base
    ''' class, then InitializeComponent creates every control through that factory, sets its labels,
    ''' images and tags, nests the controls in groups, galleries and split buttons, adds the groups
    ''' to TabHome and TabHome to the ribbon, and finally resumes layout. Each handler first tests
    ''' WorkbookHelpers.AddInHelpers.GetKeyState(17). A negative result opens a MessageDialog
    ''' carrying the clicked control's Tag; any other result opens a form that depends on the
    ''' handler. RunMainAction also copies ExcelHelper.ToggleState into OptionToggleButton and needs
    ''' at least one open workbook.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' MyClass.New runs this class's parameterless constructor, so every control exists before
        ' the ribbon is added to the container.
        MyClass.New()

        'Windows.Forms 类撰写设计器支持所必需的
        If (container IsNot Nothing) Then
            ' Once it is added, the ribbon is disposed together with the container, so callers
            ' that pass a container need not dispose it themselves.
            container.Add(Me)
        End If

    End Sub

    ''' <summary>
    ''' The container overload chains to this constructor, so the controls are built in one place
    ''' for both ways of creating the ribbon.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base needs the ribbon factory before InitializeComponent runs, because every control
        ' is created through Me.Factory.
        MyBase.New(Globals.Factory.GetRibbonFactory())

        '此呼叫为 Windows.Forms 类撰写设计器所必需的。
        InitializeComponent()

    End Sub

    'Component 覆写 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base disposal run even if disposing the components throws.
        Try
            ' Components are released only on explicit disposal (disposing True). On the finalizer
            ' path they are skipped, because other managed objects may already be gone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing disposing through lets the base class make the same
            ' explicit-versus-finalizer distinction for its own resources.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' This may stay Nothing; Dispose tests for that before using it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    '設計工具需要這個程序。
    '修改它可能會使用設計器發生錯誤。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub InitializeComponent()
        Me.TabHome = Me.Factory.CreateRibbonTab
        Me.grpQT = Me.Factory.CreateRibbonGroup
        Me.单表汇总 = Me.Factory.CreateRibbonButton
        Me.YTX = Me.Factory.CreateRibbonButton
        Me.SJSJ = Me.Factory.CreateRibbonButton
        Me.BBHB = Me.Factory.CreateRibbonButton
        Me.SplitButton1 = Me.Factory.CreateRibbonSplitButton
        Me.Separator1 = Me.Factory.CreateRibbonSeparator
        Me.CTCX = Me.Factory.CreateRibbonButton
        Me.Gallery1 = Me.Factory.CreateRibbonGallery
        Me.撤销合并单元格 = Me.Factory.CreateRibbonButton
        Me.隔行列求和 = Me.Factory.CreateRibbonButton
        Me.CSV文件合并 = Me.Factory.CreateRibbonButton
        Me.二维表转一维表 = Me.Factory.CreateRibbonButton
        Me.ToolButton = Me.Factory.CreateRibbonButton
        Me.FZKCH = Me.Factory.CreateRibbonSplitButton
        Me.rbQYYC = Me.Factory.CreateRibbonToggleButton
        Me.OptionToggleButton = Me.Factory.CreateRibbonToggleButton
        Me.区域文本重排 = Me.Factory.CreateRibbonButton
        Me.Separator7 = Me.Factory.CreateRibbonSeparator
        Me.Separator8 = Me.Factory.CreateRibbonSeparator
        Me.FirstGroupButton = Me.Factory.CreateRibbonButton
        Me.ZZTDKJQY = Me.Factory.CreateRibbonButton
        Me.DBDJ = Me.Factory.CreateRibbonButton
        Me.DBGM = Me.Factory.CreateRibbonButton
        Me.BBZH = Me.Factory.CreateRibbonButton
        Me.grpCLGJ = Me.Factory.CreateRibbonGroup
        Me.批量修改文件名 = Me.Factory.CreateRibbonButton
        Me.批量修改文件时间 = Me.Factory.CreateRibbonButton
        Me.批量生成文件目录 = Me.Factory.CreateRibbonButton
        Me.批量修改页面设置 = Me.Factory.CreateRibbonButton
        Me.公式助手 = Me.Factory.CreateRibbonButton
        Me.TYFG = Me.Factory.CreateRibbonButton
        Me.Gallery3 = Me.Factory.CreateRibbonGallery
        Me.反向选择 = Me.Factory.CreateRibbonButton
        Me.标识同列不同值的行 = Me.Factory.CreateRibbonButton
        Me.选区存储为图片 = Me.Factory.CreateRibbonButton
        Me.按条件定位 = Me.Factory.CreateRibbonButton
        Me.调整表格列次序 = Me.Factory.CreateRibbonButton
        Me.斜线表头 = Me.Factory.CreateRibbonButton
        Me.底端标题 = Me.Factory.CreateRibbonButton
        Me.分栏 = Me.Factory.CreateRibbonButton
        Me.唯一值重复值筛选 = Me.Factory.CreateRibbonButton
        Me.添加删除选择框 = Me.Factory.CreateRibbonButton
        Me.另存为DBF文件 = Me.Factory.CreateRibbonButton
        Me.优化对合并单元格的筛选 = Me.Factory.CreateRibbonButton
        Me.ZHSZ = Me.Factory.CreateRibbonButton
        Me.YJ = Me.Factory.CreateRibbonSplitButton
        Me.YJSZ = Me.Factory.CreateRibbonButton
        Me.SJRGL = Me.Factory.CreateRibbonButton
        Me.Separator5 = Me.Factory.CreateRibbonSeparator
        Me.PTYJ = Me.Factory.CreateRibbonButton
        Me.rbFFYJ = Me.Factory.CreateRibbonButton
        Me.csJBHB = Me.Factory.CreateRibbonGroup
        Me.SecondActionButton = Me.Factory.CreateRibbonButton
        Me.ThirdActionButton = Me.Factory.CreateRibbonButton
        Me.FourthActionButton = Me.Factory.CreateRibbonButton
        Me.FifthActionButton = Me.Factory.CreateRibbonButton
        Me.利息摊销计算 = Me.Factory.CreateRibbonButton
        Me.插值法求解 = Me.Factory.CreateRibbonButton
        Me.csGZGL = Me.Factory.CreateRibbonGroup
        Me.转换网银对账单 = Me.Factory.CreateRibbonButton
        Me.与银行对帐 = Me.Factory.CreateRibbonButton
        Me.GrpGJX = Me.Factory.CreateRibbonGroup
        Me.保护公式 = Me.Factory.CreateRibbonButton
        Me.生成工资条 = Me.Factory.CreateRibbonButton
        Me.取字符去字符 = Me.Factory.CreateRibbonButton
        Me.正负数转换 = Me.Factory.CreateRibbonButton
        Me.一键锁定 = Me.Factory.CreateRibbonButton
        Me.表格套打 = Me.Factory.CreateRibbonButton
        Me.超级替换 = Me.Factory.CreateRibbonButton
        '
        'TabHome
        '
        Me.TabHome.ControlId.ControlIdType = Microsoft.Office.Tools.Ribbon.RibbonControlIdType.Office
        Me.TabHome.Groups.Add(Me.grpQT)
        Me.TabHome.Groups.Add(Me.grpCLGJ)
        Me.TabHome.Groups.Add(Me.GrpGJX)
        Me.TabHome.Groups.Add(Me.csJBHB)
        Me.TabHome.Groups.Add(Me.csGZGL)
        Me.TabHome.Label = "TabHome"
        Me.TabHome.Name = "TabHome"
        '
        'grpQT
        '
        Me.grpQT.Items.Add(Me.单表汇总)
        Me.grpQT.Items.Add(Me.YTX)
        Me.grpQT.Items.Add(Me.SJSJ)
        Me.grpQT.Items.Add(Me.BBHB)
        Me.grpQT.Items.Add(Me.Separator1)
        Me.grpQT.Items.Add(Me.CTCX)
        Me.grpQT.Items.Add(Me.Gallery1)
        Me.grpQT.Items.Add(Me.FZKCH)
        Me.grpQT.Items.Add(Me.Separator7)
        Me.grpQT.Items.Add(Me.Separator8)
        Me.grpQT.Items.Add(Me.FirstGroupButton)
        Me.grpQT.Items.Add(Me.ZZTDKJQY)
        Me.grpQT.Items.Add(Me.DBDJ)
        Me.grpQT.Items.Add(Me.DBGM)
        Me.grpQT.Items.Add(Me.BBZH)
        Me.grpQT.Label = "常用工具"
        Me.grpQT.Name = "GroupQT"
        '
        '单表汇总
        '
        Me.单表汇总.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.单表汇总.Label = "批量多表汇总"
        Me.单表汇总.Name = "单表汇总"
        Me.单表汇总.OfficeImageId = "AutoSum"
        Me.单表汇总.ShowImage = True
        Me.单表汇总.Tag = "E"
        '
        'YTX
        '
        Me.YTX.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.YTX.Label = "批量单表拆分"
        Me.YTX.Name = "YTX"
        Me.YTX.ShowImage = True
        Me.YTX.Tag = "H"
        '
        'SJSJ
        '
        Me.SJSJ.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.SJSJ.Label = "数据透视"
        Me.SJSJ.Name = "SJSJ"
        Me.SJSJ.OfficeImageId = "PivotTableInsert"
        Me.SJSJ.ShowImage = True
        '
        'BBHB
        '
        Me.BBHB.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.BBHB.Label = "批量工作表合并"
        Me.BBHB.Name = "BBHB"
        Me.BBHB.ShowImage = True
        '
        'Separator1
        '
        Me.Separator1.Name = "Separator1"
        '
        'CTCX
        '
        Me.CTCX.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.CTCX.Label = "超级筛选"
        Me.CTCX.Name = "CTCX"
        Me.CTCX.ShowImage = True
        '
        'Gallery1
        '
        Me.Gallery1.Buttons.Add(Me.撤销合并单元格)
        Me.Gallery1.Buttons.Add(Me.隔行列求和)
        Me.Gallery1.Buttons.Add(Me.CSV文件合并)
        Me.Gallery1.Buttons.Add(Me.二维表转一维表)
        Me.Gallery1.Buttons.Add(Me.ToolButton)
        Me.Gallery1.ColumnCount = 1
        Me.Gallery1.Label = "更多工具："
        Me.Gallery1.Name = "Gallery1"
        Me.Gallery1.RowCount = 3
        Me.Gallery1.ShowLabel = False
        '
        '撤销合并单元格
        '
        Me.撤销合并单元格.Label = "循环撤销合并(有待优化)"
        Me.撤销合并单元格.Name = "撤销合并单元格"
        '
        '隔行列求和
        '
        Me.隔行列求和.Label = "隔行列求和"
        Me.隔行列求和.Name = "隔行列求和"
        '
        'CSV文件合并
        '
        Me.CSV文件合并.Label = "合并CSV文件"
        Me.CSV文件合并.Name = "CSV文件合并"
        '
        '二维表转一维表
        '
        Me.二维表转一维表.Label = "二维表转一维表"
        Me.二维表转一维表.Name = "二维表转一维表"
        '
        'ToolButton
        '
        Me.ToolButton.Label = "表格目录索引"
        Me.ToolButton.Name = "BGML"
        '
        'FZKCH
        '
        Me.FZKCH.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.FZKCH.Items.Add(Me.rbQYYC)
        Me.FZKCH.Items.Add(Me.区域文本重排)
        Me.FZKCH.Label = "其他工具"
        Me.FZKCH.Name = "FZKCH"
        Me.FZKCH.OfficeImageId = "HorizontalCellAlignDistributed"
        Me.FZKCH.ShowImage = True
        '
        'rbQYYC
        '
        Me.rbQYYC.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.rbQYYC.Label = "区域隐藏"
        Me.rbQYYC.Name = "rbQYYC"
        Me.rbQYYC.OfficeImageId = "ConditionalFormatHighlightCellsRulesMenu"
        Me.rbQYYC.ScreenTip = "选中某区域然后点击可将其以外的区域隐藏"
        Me.rbQYYC.ShowImage = True
        '
        '区域文本重排
        '
        Me.区域文本重排.Label = "区域文本重排"
        Me.区域文本重排.Name = "区域文本重排"
        Me.区域文本重排.ScreenTip = "对区域内的文本进行均匀排列"
        '
        'Separator7
        '
        Me.Separator7.Name = "Separator7"
        '
        'Separator8
        '
        Me.Separator8.Name = "Separator8"
        '
        'FirstGroupButton
        '
        Me.FirstGroupButton.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.FirstGroupButton.Label = "转换报告"
        Me.FirstGroupButton.Name = "DCBG"
        Me.FirstGroupButton.ShowImage = True
        Me.FirstGroupButton.Tag = "ZHBG"
        '
        'ZZTDKJQY
        '
        Me.ZZTDKJQY.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.ZZTDKJQY.Label = "指针指到空白区域"
        Me.ZZTDKJQY.Name = "ZZTDKJQY"
        Me.ZZTDKJQY.ShowImage = True
        '
        'DBDJ
        '
        Me.DBDJ.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.DBDJ.Label = "单表对帐"
        Me.DBDJ.Name = "DBDJ"
        Me.DBDJ.ShowImage = True
        Me.DBDJ.Tag = "SZYBD"
        '
        'DBGM
        '
        Me.DBGM.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.DBGM.Label = "单表改名"
        Me.DBGM.Name = "DBGM"
        Me.DBGM.ShowImage = True
        '
        'BBZH
        '
        Me.BBZH.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.BBZH.Label = "表格综合处理"
        Me.BBZH.Name = "BBZH"
        Me.BBZH.ShowImage = True
        '
        'grpCLGJ
        '
        Me.grpCLGJ.Items.Add(Me.批量修改文件名)
        Me.grpCLGJ.Items.Add(Me.批量修改文件时间)
        Me.grpCLGJ.Items.Add(Me.批量生成文件目录)
        Me.grpCLGJ.Items.Add(Me.批量修改页面设置)
        Me.grpCLGJ.Items.Add(Me.Gallery3)
        Me.grpCLGJ.Label = "数据处理"
        Me.grpCLGJ.Name = "grpCLGJ"
        '
        '批量修改文件名
        '
        Me.批量修改文件名.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.批量修改文件名.Label = "批量文件改名"
        Me.批量修改文件名.Name = "批量修改文件名"
        Me.批量修改文件名.OfficeImageId = "ReviewEditUserDocument"
        Me.批量修改文件名.ShowImage = True
        '
        '批量修改文件时间
        '
        Me.批量修改文件时间.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.批量修改文件时间.Label = "批量文件改日期"
        Me.批量修改文件时间.Name = "批量修改文件时间"
        Me.批量修改文件时间.OfficeImageId = "PropertiesFileProperties"
        Me.批量修改文件时间.ShowImage = True
        '
        '批量生成文件目录
        '
        Me.批量生成文件目录.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.批量生成文件目录.Label = "批量生成文件目录"
        Me.批量生成文件目录.Name = "批量生成文件目录"
        Me.批量生成文件目录.OfficeImageId = "MailMergeFindRecipient"
        Me.批量生成文件目录.ShowImage = True
        '
        '批量修改页面设置
        '
        Me.批量修改页面设置.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.批量修改页面设置.Label = "批量改页面设置"
        Me.批量修改页面设置.Name = "批量修改页面设置"
        Me.批量修改页面设置.ShowImage = True
        '
        'Gallery3
        '
        Me.Gallery3.Buttons.Add(Me.反向选择)
        Me.Gallery3.Buttons.Add(Me.标识同列不同值的行)
        Me.Gallery3.Buttons.Add(Me.选区存储为图片)
        Me.Gallery3.Buttons.Add(Me.按条件定位)
        Me.Gallery3.Buttons.Add(Me.调整表格列次序)
        Me.Gallery3.Buttons.Add(Me.斜线表头)
        Me.Gallery3.Buttons.Add(Me.底端标题)
        Me.Gallery3.Buttons.Add(Me.分栏)
        Me.Gallery3.Buttons.Add(Me.唯一值重复值筛选)
        Me.Gallery3.Buttons.Add(Me.添加删除选择框)
        Me.Gallery3.Buttons.Add(Me.另存为DBF文件)
        Me.Gallery3.Buttons.Add(Me.优化对合并单元格的筛选)
        Me.Gallery3.ColumnCount = 1
        Me.Gallery3.Label = "更多工具："
        Me.Gallery3.Name = "Gallery3"
        Me.Gallery3.RowCount = 4
        Me.Gallery3.ShowLabel = False
        '
        '反向选择
        '
        Me.反向选择.Label = "反向选择"
        Me.反向选择.Name = "反向选择"
        '
        '标识同列不同值的行
        '
        Me.标识同列不同值的行.Label = "标识同列不同值的行"
        Me.标识同列不同值的行.Name = "标识同列不同值的行"
        '
        '选区存储为图片
        '
        Me.选区存储为图片.Label = "选区存储为图片"
        Me.选区存储为图片.Name = "选区存储为图片"
        '
        '按条件定位
        '
        Me.按条件定位.Label = "按条件定位"
        Me.按条件定位.Name = "按条件定位"
        '
        '调整表格列次序
        '
        Me.调整表格列次序.Label = "调整表格列次序"
        Me.调整表格列次序.Name = "调整表格列次序"
        '
        '斜线表头
        '
        Me.斜线表头.Label = "添加斜线表头"
        Me.斜线表头.Name = "斜线表头"
        '
        '底端标题
        '
        Me.底端标题.Label = "底端标题向上"
        Me.底端标题.Name = "底端标题"
        '
        '分栏
        '
        Me.分栏.Label = "重排列表分栏"
        Me.分栏.Name = "分栏"
        '
        '唯一值重复值筛选
        '
        Me.唯一值重复值筛选.Label = "唯一值重复值筛选"
        Me.唯一值重复值筛选.Name = "唯一值重复值筛选"
        '
        '添加删除选择框
        '
        Me.添加删除选择框.Label = "添加删除选择框"
        Me.添加删除选择框.Name = "添加删除选择框"
        '
        '另存为DBF文件
        '
        Me.另存为DBF文件.Label = "另存为DBF文件"
        Me.另存为DBF文件.Name = "另存为DBF文件"
        '
        '优化对合并单元格的筛选
        '
        Me.优化对合并单元格的筛选.Label = "优化对合并单元格的筛选"
        Me.优化对合并单元格的筛选.Name = "优化对合并单元格的筛选"
        '
        'ZHSZ
        '
        Me.ZHSZ.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.ZHSZ.Label = "综合设置"
        Me.ZHSZ.Name = "ZHSZ"
        Me.ZHSZ.OfficeImageId = "ColumnsInsertRight"
        Me.ZHSZ.ShowImage = True
        '
        'SJRGL
        '
        Me.SJRGL.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.SJRGL.Label = "数据录入工具"
        Me.SJRGL.Name = "SJRGL"
        Me.SJRGL.OfficeImageId = "FormControlsInsertGallery"
        Me.SJRGL.ShowImage = True
        '
        'Separator5
        '
        Me.Separator5.Name = "Separator5"
        '
        'PTYJ
        '
        Me.PTYJ.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.PTYJ.Label = "便条邮件"
        Me.PTYJ.Name = "PTYJ"
        Me.PTYJ.OfficeImageId = "FormControlsInsertGallery"
        Me.PTYJ.ShowImage = True
        Me.PTYJ.Tag = "查收邮件"
        '
        'rbFFYJ
        '
        Me.rbFFYJ.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.rbFFYJ.Label = "发送邮件"
        Me.rbFFYJ.Name = "rbFFYJ"
        Me.rbFFYJ.OfficeImageId = "FormControlsInsertGallery"
        Me.rbFFYJ.ShowImage = True
        Me.rbFFYJ.Tag = "发件箱"
        '
        'csJBHB
        '
        Me.csJBHB.Items.Add(Me.SecondActionButton)
        Me.csJBHB.Items.Add(Me.ThirdActionButton)
        Me.csJBHB.Items.Add(Me.FourthActionButton)
        Me.csJBHB.Items.Add(Me.FifthActionButton)
        Me.csJBHB.Items.Add(Me.利息摊销计算)
        Me.csJBHB.Items.Add(Me.插值法求解)
        Me.csJBHB.Label = "数学、财会"
        Me.csJBHB.Name = "csJBHB"
        '
        'SecondActionButton
        '
        Me.SecondActionButton.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.SecondActionButton.Label = "中文小写转大写"
        Me.SecondActionButton.Name = "csBZ"
        Me.SecondActionButton.ShowImage = True
        '
        'ThirdActionButton
        '
        Me.ThirdActionButton.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.ThirdActionButton.Label = "中文大写转小写"
        Me.ThirdActionButton.Name = "csDX"
        Me.ThirdActionButton.ShowImage = True
        '
        'FourthActionButton
        '
        Me.FourthActionButton.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.FourthActionButton.Label = "日期转数字"
        Me.FourthActionButton.Name = "csSR"
        Me.FourthActionButton.ShowImage = True
        '
        'FifthActionButton
        '
        Me.FifthActionButton.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.FifthActionButton.Label = "数字转汉字"
        Me.FifthActionButton.Name = "csSJZH"
        Me.FifthActionButton.ShowImage = True
        '
        '利息摊销计算
        '
        Me.利息摊销计算.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.利息摊销计算.Label = "利息摊销计算"
        Me.利息摊销计算.Name = "利息摊销计算"
        Me.利息摊销计算.OfficeImageId = "ChartInsertBar"
        Me.利息摊销计算.ShowImage = True
        '
        '插值法求解
        '
        Me.插值法求解.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.插值法求解.Label = "插值法"
        Me.插值法求解.Name = "插值法求解"
        Me.插值法求解.ShowImage = True
        '
        'csGZGL
        '
        Me.csGZGL.Items.Add(Me.转换网银对账单)
        Me.csGZGL.Items.Add(Me.与银行对帐)
        Me.csGZGL.Label = "功能集合"
        Me.csGZGL.Name = "csGZGL"
        '
        '转换网银对账单
        '
        Me.转换网银对账单.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.转换网银对账单.Label = "转换网银对账单"
        Me.转换网银对账单.Name = "转换网银对账单"
        Me.转换网银对账单.OfficeImageId = "WordCountDialog"
        Me.转换网银对账单.ShowImage = True
        '
        '与银行对帐
        '
        Me.与银行对帐.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.与银行对帐.Label = "与银行对帐"
        Me.与银行对帐.Name = "与银行对帐"
        Me.与银行对帐.OfficeImageId = "_3DEffectsMenu"
        Me.与银行对帐.ShowImage = True
        '
        'GrpGJX
        '
        Me.GrpGJX.Items.Add(Me.保护公式)
        Me.GrpGJX.Items.Add(Me.生成工资条)
        Me.GrpGJX.Items.Add(Me.取字符去字符)
        Me.GrpGJX.Items.Add(Me.正负数转换)
        Me.GrpGJX.Items.Add(Me.一键锁定)
        Me.GrpGJX.Items.Add(Me.表格套打)
        Me.GrpGJX.Items.Add(Me.超级替换)
        Me.GrpGJX.Label = "格式化"
        Me.GrpGJX.Name = "GrpGJX"
        '
        '保护公式
        '
        Me.保护公式.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.保护公式.Label = "隐藏保护公式"
        Me.保护公式.Name = "保护公式"
        Me.保护公式.OfficeImageId = "ViewSplit"
        Me.保护公式.ShowImage = True
        '
        '生成工资条
        '
        Me.生成工资条.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.生成工资条.Label = "生成工作条"
        Me.生成工资条.Name = "生成工资条"
        Me.生成工资条.ShowImage = True
        '
        '取字符去字符
        '
        Me.取字符去字符.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.取字符去字符.Label = "取字符去字符"
        Me.取字符去字符.Name = "取字符去字符"
        Me.取字符去字符.ShowImage = True
        '
        '正负数转换
        '
        Me.正负数转换.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.正负数转换.Label = "正负数转换"
        Me.正负数转换.Name = "正负数转换"
        Me.正负数转换.ShowImage = True
        '
        '一键锁定
        '
        Me.一键锁定.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.一键锁定.Label = "保护公式"
        Me.一键锁定.Name = "一键锁定"
        Me.一键锁定.OfficeImageId = "ComFileBlockingEditor"
        Me.一键锁定.ShowImage = True
        '
        '表格套打
        '
        Me.表格套打.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.表格套打.Label = "表格套打"
        Me.表格套打.Name = "表格套打"
        Me.表格套打.OfficeImageId = "EditUsePrinterTool"
        Me.表格套打.ShowImage = True
        '
        '超级替换
        '
        Me.超级替换.Image = Global.EXCEL必备工具箱.My.Resources.Resources._1
        Me.超级替换.Label = "超级替换"
        Me.超级替换.Name = "超级替换"
        Me.超级替换.OfficeImageId = "ReplaceFont"
        Me.超级替换.ShowImage = True
        '
        'ToolboxRibbon
        '
        Me.Name = "GNQ"
        Me.RibbonType = "Microsoft.Excel.Workbook"
        Me.Tabs.Add(Me.TabHome)
        Me.TabHome.ResumeLayout(False)
        Me.TabHome.PerformLayout()
        Me.grpQT.ResumeLayout(False)
        Me.grpQT.PerformLayout()
        Me.FZKCH.ResumeLayout(False)
        Me.FZKCH.PerformLayout()
        Me.csJBHB.ResumeLayout(False)
        Me.csJBHB.PerformLayout()
        Me.csGZGL.ResumeLayout(False)
        Me.csGZGL.PerformLayout()
        Me.GrpGJX.ResumeLayout(False)
        Me.GrpGJX.PerformLayout()

    End Sub

    ''' <summary>
    ''' Every control field is WithEvents, so methods in this class can attach to it with Handles
    ''' clauses. InitializeComponent assigns each of them once.
    ''' </summary>
    Friend WithEvents TabHome As Microsoft.Office.Tools.Ribbon.RibbonTab
    Friend WithEvents grpQT As Microsoft.Office.Tools.Ribbon.RibbonGroup
    ''' <summary>
    ''' Its ribbon Name is "DCBG" and its Tag is "ZHBG". Code that looks the control up by Name must
    ''' use "DCBG", not the field name.
    ''' </summary>
    Friend WithEvents FirstGroupButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SJSJ As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents BBHB As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents YTX As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 单表汇总 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents grpCLGJ As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents SJRGL As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents PTYJ As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents rbFFYJ As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents csJBHB As Microsoft.Office.Tools.Ribbon.RibbonGroup
    ''' <summary>
    ''' The ribbon Names of the Second to Fifth action buttons are csBZ, csDX, csSR and csSJZH, not
    ''' their field names.
    ''' </summary>
    Friend WithEvents SecondActionButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ThirdActionButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents FourthActionButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents FifthActionButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 利息摊销计算 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 插值法求解 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents csGZGL As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents 转换网银对账单 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 与银行对帐 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents GrpGJX As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents 保护公式 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 生成工资条 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 取字符去字符 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 正负数转换 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 一键锁定 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 表格套打 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 超级替换 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ZZTDKJQY As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents BBZH As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ZHSZ As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents YJ As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents YJSZ As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 批量修改文件时间 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SplitButton1 As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents 区域文本重排 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents CTCX As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Separator1 As Microsoft.Office.Tools.Ribbon.RibbonSeparator
    Friend WithEvents 批量修改文件名 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 批量生成文件目录 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents FZKCH As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    ''' <summary>
    ''' This toggle sits inside the FZKCH split button, not directly in a group, so it shows only in
    ''' that button's drop-down.
    ''' </summary>
    Friend WithEvents rbQYYC As Microsoft.Office.Tools.Ribbon.RibbonToggleButton
    Friend WithEvents OptionToggleButton As Microsoft.Office.Tools.Ribbon.RibbonToggleButton
    Friend WithEvents 批量修改页面设置 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 公式助手 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents TYFG As Microsoft.Office.Tools.Ribbon.RibbonButton
    ''' <summary>
    ''' With ColumnCount 1 and RowCount 3, its five buttons are laid out as a single column.
    ''' Gallery3 uses one column and four rows for its twelve buttons.
    ''' </summary>
    Friend WithEvents Gallery1 As Microsoft.Office.Tools.Ribbon.RibbonGallery
    Friend WithEvents 撤销合并单元格 As Microsoft.Office.Tools.Ribbon.RibbonButton
    ''' <summary>
    ''' Its ribbon Name is "BGML", which differs from the field name.
    ''' </summary>
    Friend WithEvents ToolButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 二维表转一维表 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Separator5 As Microsoft.Office.Tools.Ribbon.RibbonSeparator
    Friend WithEvents Separator7 As Microsoft.Office.Tools.Ribbon.RibbonSeparator
    Friend WithEvents Separator8 As Microsoft.Office.Tools.Ribbon.RibbonSeparator
    Friend WithEvents CSV文件合并 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 隔行列求和 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Gallery3 As Microsoft.Office.Tools.Ribbon.RibbonGallery
    Friend WithEvents 反向选择 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 标识同列不同值的行 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 选区存储为图片 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 按条件定位 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 调整表格列次序 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 斜线表头 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 底端标题 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 分栏 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 唯一值重复值筛选 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 添加删除选择框 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 另存为DBF文件 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 优化对合并单元格的筛选 As Microsoft.Office.Tools.Ribbon.RibbonButton

    ''' <summary>
    ''' Picks a window from feature 17. A negative value opens ToolForm for the clicked control;
    ''' otherwise WorkbookForm opens, but only once an open workbook is confirmed.
    ''' </summary>
    Private Sub RunMainAction(sender As Object, e As RibbonControlEventArgs)
        ' The toggle is synced before any branch that may exit early, so its Checked state is
        ' refreshed on every click, even when a dialog opens instead of the form.
        If ExcelTools.ExcelHelper.ToggleState Then
            Me.OptionToggleButton.Checked = True
        Else
            Me.OptionToggleButton.Checked = False
        End If
        ' This check comes before the workbook count, so a negative result opens the tool window
        ' even when no workbook is open.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            ' A new dialog is created on every click, so several can be open at once.
            Dim x As New MessageDialog
            ' sender is typed Object, so Tag is read late-bound. The control's Tag string, such as
            ' "E" or "ZHBG", goes to ToolForm unchanged.
            x.Tag = sender.Tag
            x.Show()
            ' Leaving here keeps the workbook check and WorkbookForm from also running after the
            ' dialog has been shown.
            Exit Sub
        End If
        ' With no workbook open, WorkbookForm is not shown and the user gets a critical message
        ' box instead.
        If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
            MsgBox("请先打开要操作的Excel文档！", vbCritical, "使用无效")
            ' Returning after the message box means WorkbookForm is only ever built when
            ' Workbooks.Count is at least 1.
            Exit Sub
        End If
        ' Each click that reaches this point creates its own form instance. Nothing is kept in a
        ' field.
        Dim o As New WorkbookForm
        o.Show()
    End Sub

    ''' <summary>
    ''' Same feature 17 split as RunMainAction, but the non-negative branch opens DetailForm and
    ''' needs no open workbook.
    ''' </summary>
    Private Sub ReadTagAndShowDialog(sender As Object, e As RibbonControlEventArgs)
        ' Testing >= 0 is the exact complement of RunMainAction's < 0 test, so exactly one window
        ' opens per click. ToggleState and the workbook count are not consulted here.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim o As New DetailForm
            o.Show()
        Else
            Dim x As New MessageDialog
            ' Late-bound access needs Option Strict Off. A sender that has no Tag member fails at
            ' run time rather than at compile time.
            x.Tag = sender.Tag
            x.Show()
        End If
    End Sub

    ''' <summary>
    ''' Like ReadTagAndShowDialog, except that the non-negative branch opens ReportForm2.
    ''' </summary>
    Private Sub ShowTaggedForm(sender As Object, e As RibbonControlEventArgs)
        ' The split is the same as in ReadTagAndShowDialog. For example, a result of 0 opens
        ' ReportForm2 and a result of -1 opens the dialog.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim o As New ReportForm2
            o.Show()
        Else
            Dim x As New MessageDialog
            ' The lower-case tag still binds, because Visual Basic looks up members without regard
            ' to case.
            x.Tag = sender.tag
            ' As in the other handlers, the Tag value is passed to the dialog unchanged before it
            ' is shown.
            x.Show()
        End If
    End Sub
End Class
