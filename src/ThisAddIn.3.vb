Imports Microsoft.Office.Core
Imports ExcelToolbox

<Microsoft.VisualStudio.Tools.Applications.Runtime.StartupObjectAttribute(0)>
<Global.System.Security.Permissions.PermissionSet(Global.System.Security.Permissions.SecurityAction.Demand, Name:="FullTrust")>
Partial Public NotInheritable Class ThisAddIn
    Inherits Microsoft.Office.Tools.AddInBase

    Private undoAutomationService As 撤销操作类
    ''' <summary>
    ''' Each button is declared WithEvents, so its Click handler below is attached when 添加菜单 assigns
    ''' the field and detached when the field is set to Nothing.
    ''' </summary>
    Private WithEvents CBMenuRestart As CommandBarButton
    Private WithEvents CBMenuTiaoJianF As CommandBarButton
    Private WithEvents CBMenuCopy As CommandBarButton
    Private WithEvents CBMenuWebLink As CommandBarButton
    Private WithEvents Timer1 As System.Timers.Timer

    Protected Overrides Function RequestComAddInAutomationService() As Object
        ' The service is created on the first request, and every later request returns that same
        ' instance.
        If undoAutomationService Is Nothing Then
            undoAutomationService = New 撤销操作类()
        End If
        Return undoAutomationService
    End Function

    Private Sub ThisAddIn_Shutdown() Handles Me.Shutdown
        ' Refresh is stopped before any menu, pane or timer reference is released.
        RefreshHelper.StopRefresh()
        ToolboxModule.SetMenuCtcx(Nothing)
        ' Setting these WithEvents fields to Nothing detaches their Click handlers.
        Me.CBMenuRestart = Nothing
        Me.CBMenuTiaoJianF = Nothing
        Me.CBMenuCopy = Nothing
        Me.CBMenuWebLink = Nothing
        ToolboxModule.TaskPaneHost = Nothing
        ToolboxModule.SetMyPane(Nothing)
        If CDbl(ToolboxModule.ExcelApp.Version) < 15 Then
            ToolboxModule.WriteRegistryValue("", "")
        End If
        Me.Timer1.Dispose()
        Me.Timer1 = Nothing
    End Sub

    Public Sub 添加菜单()
        Dim m_Name As Microsoft.Office.Core.MsoControlType = Microsoft.Office.Core.MsoControlType.msoControlButton

        ' The hidden button is inserted at position 1 with Temporary:=True, so the application
        ' drops it when it closes. Its reference is kept in ToolboxModule and read back through
        ' GetMenuCtcx.
        ToolboxModule.SetMenuCtcx(ToolboxModule.ExcelApp.CommandBars.Item("Cell").Controls.Add(m_Name, , , 1, True))
        Dim quxiao As CommandBarButton
        quxiao = ToolboxModule.GetMenuCtcx()
        quxiao.Caption = "不可删除菜单"
        quxiao.Tag = "不可删除菜单"
        ' Its caption and tag identify it, but it never shows in the cell menu.
        quxiao.Visible = False '不可见
        quxiao.FaceId = 620

        ' The restart entry is added only when the version number is 11 or lower. Otherwise
        ' CBMenuRestart stays Nothing and RestartNow cannot fire. BeginGroup puts a separator
        ' above the entry.
        If CDbl(ToolboxModule.ExcelApp.Version) <= 11 Then
            Me.CBMenuRestart = ToolboxModule.ExcelApp.CommandBars.Item("Cell").Controls.Add(m_Name, , , , True)
            Dim CBMenu10bengi As CommandBarButton
            CBMenu10bengi = Me.CBMenuRestart
            CBMenu10bengi.Caption = "立即重启"
            CBMenu10bengi.Tag = "立即重启"
            CBMenu10bengi.BeginGroup = True
        End If

        ' These buttons have no Before position, so they are appended to the end of the cell menu
        ' in this order: lookup, condition joining, hyperlink management. Like the others, they
        ' are temporary, and each Tag repeats its caption.
        Me.CBMenuTiaoJianF = ToolboxModule.ExcelApp.CommandBars.Item("Cell").Controls.Add(m_Name, , , , True)
        Dim TiaoJianF As CommandBarButton
        TiaoJianF = Me.CBMenuTiaoJianF
        TiaoJianF.Caption = "高级多级引用"
        TiaoJianF.Tag = "高级多级引用"

        Me.CBMenuCopy = ToolboxModule.ExcelApp.CommandBars.Item("Cell").Controls.Add(m_Name, , , , True)
        Dim CanCopy As CommandBarButton
        CanCopy = Me.CBMenuCopy
        CanCopy.Caption = "比对条件拼接"
        CanCopy.Tag = "比对条件拼接"

        Me.CBMenuWebLink = ToolboxModule.ExcelApp.CommandBars.Item("Cell").Controls.Add(m_Name, , , , True)
        Dim ContextMenuWebLink As CommandBarButton
        ContextMenuWebLink = Me.CBMenuWebLink
        ContextMenuWebLink.Caption = "超链接管理"
        ContextMenuWebLink.Tag = "超链接管理"

    End Sub
    Private Sub TiaoJianF(ByVal Ctrl As Microsoft.Office.Core.CommandBarButton, ByRef CancelDefault As Boolean) Handles CBMenuTiaoJianF.Click

        高级多级引用()
    End Sub


    Private Sub ContextMenuCopy(ByVal Ctrl As Microsoft.Office.Core.CommandBarButton, ByRef CancelDefault As Boolean) Handles CBMenuCopy.Click
        比对条件拼接()
    End Sub
    Private Sub ContextMenuWebLink(ByVal Ctrl As Microsoft.Office.Core.CommandBarButton, ByRef CancelDefault As Boolean) Handles CBMenuWebLink.Click
        超链接管理()
    End Sub
    Private Sub RestartNow(ByVal Ctrl As Microsoft.Office.Core.CommandBarButton, ByRef CancelDefault As Boolean) Handles CBMenuRestart.Click
        立即重启()
    End Sub
    Private Sub Workbook_NewWorkbook(ByVal Wb As Microsoft.Office.Interop.Excel.Workbook) Handles Application.NewWorkbook
    End Sub
    Private Sub Workbook_Activate(ByVal Wb As Microsoft.Office.Interop.Excel.Workbook) Handles Application.WorkbookActivate
    End Sub
    ''' <summary>
    ''' Adding a sheet and activating a sheet both rebuild the navigation.
    ''' </summary>
    Private Sub Workbook_NewSheet(ByVal Wb As Microsoft.Office.Interop.Excel.Workbook, ByVal Sh As Object) Handles Application.WorkbookNewSheet
        刷新导航()
    End Sub
    Private Sub Workbook_SheetActivate(ByVal Sh As Object) Handles Application.SheetActivate
        刷新导航()
    End Sub
    ''' <summary>
    ''' This runs for every workbook in the application. It never sets Cancel, so this handler does
    ''' not stop the save after cleanup.
    ''' </summary>
    Private Sub Workbook_BeforeSave(ByVal Wb As Microsoft.Office.Interop.Excel.Workbook, ByVal SaveAsUI As Boolean, ByRef Cancel As Boolean) Handles Application.WorkbookBeforeSave
        Clear2013FZKCH(Wb)

    End Sub
    ''' <summary>
    ''' The close also clears the workbook, and Cancel is left untouched here.
    ''' </summary>
    Private Sub Workbook_BeforeClose(ByVal Wb As Microsoft.Office.Interop.Excel.Workbook, ByRef Cancel As Boolean) Handles Application.WorkbookBeforeClose
        Clear2013FZKCH(Wb)
    End Sub

    Private Sub Workbook_openz(ByVal Wb As Microsoft.Office.Interop.Excel.Workbook) Handles Application.WorkbookOpen


    End Sub
    Private Sub Workbook_activateZZ(ByVal Wb As Microsoft.Office.Interop.Excel.Workbook, ByVal Wn As Microsoft.Office.Interop.Excel.Window) Handles Application.WindowActivate
    End Sub

    <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)>
    <Global.System.CodeDom.Compiler.GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "14.0.0.0")>
    <Global.System.Diagnostics.DebuggerNonUserCode>
    Protected Overrides Sub Initialize()
        MyBase.Initialize()
        ' Assigning the WithEvents Application field attaches every Handles Application.* handler
        ' in this class.
        Me.Application = Me.GetHostItem(Of Microsoft.Office.Interop.Excel.Application)(GetType(Microsoft.Office.Interop.Excel.Application), "")
        AddInHost.ThisAddIn = Me
        Global.System.Windows.Forms.Application.EnableVisualStyles()
        Me.InitializeCachedData()
        Me.InitializeComponents()
        Me.InitializeControls()
        Me.InitializeData()
    End Sub

    <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)>
    <Global.System.CodeDom.Compiler.GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "14.0.0.0")>
    <Global.System.Diagnostics.DebuggerNonUserCode>
    Protected Overrides Sub FinishInitialization()
        Me.OnStartup()
    End Sub

    <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)>
    <Global.System.CodeDom.Compiler.GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "14.0.0.0")>
    <Global.System.Diagnostics.DebuggerNonUserCode>
    Protected Overrides Sub InitializeDataBindings()
        Me.BeginInitialization()
        Me.BindToData()
        Me.EndInitialization()
    End Sub

    <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)>
    <Global.System.CodeDom.Compiler.GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "14.0.0.0")>
    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Sub InitializeCachedData()
        ' With no data host there is nothing to fill. Cached values are copied in only once the
        ' cache has been initialized.
        If Me.DataHost Is Nothing Then
            Return
        End If
        If Me.DataHost.IsCacheInitialized Then
            Me.DataHost.FillCachedData(Me)
        End If
    End Sub

    <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)>
    <Global.System.CodeDom.Compiler.GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "14.0.0.0")>
    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Sub InitializeData()
    End Sub

    <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)>
    <Global.System.CodeDom.Compiler.GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "14.0.0.0")>
    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Sub BindToData()
    End Sub

    <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Sub StartCaching(ByVal MemberName As String)
        Me.DataHost.StartCaching(Me, MemberName)
    End Sub

    <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Sub StopCaching(ByVal MemberName As String)
        Me.DataHost.StopCaching(Me, MemberName)
    End Sub

    <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Function IsCached(ByVal MemberName As String) As Boolean
        Return Me.DataHost.IsCached(Me, MemberName)
    End Function

    <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)>
    <Global.System.CodeDom.Compiler.GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "14.0.0.0")>
    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Sub BeginInitialization()
        ' EndInitialization closes these in reverse order: smart tags, task panes, then the add-in
        ' itself.
        Me.BeginInit()
        Me.CustomTaskPanes.BeginInit()
        Me.VstoSmartTags.BeginInit()
    End Sub

    <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)>
    <Global.System.CodeDom.Compiler.GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "14.0.0.0")>
    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Sub EndInitialization()
        Me.VstoSmartTags.EndInit()
        Me.CustomTaskPanes.EndInit()
        Me.EndInit()
    End Sub

    <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)>
    <Global.System.CodeDom.Compiler.GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "14.0.0.0")>
    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Sub InitializeComponents()
        Me.CustomTaskPanes = AddInHost.Factory.CreateCustomTaskPaneCollection(Nothing, Nothing, "", "", Me)
        Me.VstoSmartTags = AddInHost.Factory.CreateSmartTagCollection(Nothing, Nothing, "", "", Me)
    End Sub

    <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)>
    <Global.System.CodeDom.Compiler.GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "14.0.0.0")>
    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Sub InitializeControls()
    End Sub

    <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Function NeedsFill(ByVal MemberName As String) As Boolean
        Return Me.DataHost.NeedsFill(Me, MemberName)
    End Function

    <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)>
    <Global.System.CodeDom.Compiler.GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "14.0.0.0")>
    <Global.System.Diagnostics.DebuggerNonUserCode>
    Protected Overrides Sub OnShutdown()
        ' Both collections are disposed before the base shutdown runs.
        Me.VstoSmartTags.Dispose()
        Me.CustomTaskPanes.Dispose()
        MyBase.OnShutdown()
    End Sub

End Class
