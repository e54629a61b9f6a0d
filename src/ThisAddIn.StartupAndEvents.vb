' Ties the add-in's lifetime to Excel. At startup it hands the running Application to ExcelHelper,
' adds temporary buttons to the cell right-click menu, and creates the task pane and a timer. At
' shutdown it stops refreshing and clears those shared references. Adding or activating a sheet
' reruns 刷新导航, and saving or closing a workbook passes it through Clear2013FZKCH.
Imports Microsoft.Office.Core
Imports ExcelToolbox

Partial Public NotInheritable Class ThisAddIn
    Inherits Microsoft.Office.Tools.AddInBase

    ''' <summary>
    ''' These buttons are declared WithEvents so handlers can attach to their events. All of them
    ''' are set to Nothing at shutdown.
    ''' </summary>
    Private WithEvents CBMenuRestart As CommandBarButton
    Private WithEvents CBMenuTiaoJianF As CommandBarButton
    Private WithEvents CBMenuCopy As CommandBarButton
    Private WithEvents CBMenuWebLink As CommandBarButton
    ''' <summary>
    ''' The timer is created at startup but never started here. It is disposed at shutdown.
    ''' </summary>
    Private WithEvents Timer1 As System.Timers.Timer

    Private Sub ThisAddIn_Startup() Handles Me.Startup
        ' The modules that hold the running Application get it before anything uses them.
        ExcelTools.ExcelHelper.ExcelApp = Me.Application
        添加菜单()
        ' The host control has to exist before CustomTaskPanes.Add wraps it. The pane that Add
        ' returns is kept in MyPane.
        ToolboxModule.TaskPaneHost = New MyTaskPane()
        ToolboxModule.MyPane = Me.CustomTaskPanes.Add(ToolboxModule.TaskPaneHost, "EXCEL必备工具箱")
        Me.Timer1 = New System.Timers.Timer()
    End Sub

    Private Sub ThisAddIn_Shutdown() Handles Me.Shutdown
        ' Refreshing stops before the shared pane and menu references are cleared.
        RefreshHelper.StopRefresh()
        ToolboxModule.MenuCTCX = Nothing
        Me.CBMenuRestart = Nothing
        Me.CBMenuTiaoJianF = Nothing
        Me.CBMenuCopy = Nothing
        Me.CBMenuWebLink = Nothing
        ToolboxModule.TaskPaneHost = Nothing
        ToolboxModule.MyPane = Nothing
        ' Version is a string such as "14.0", which CDbl turns into 14. Only versions below 15
        ' write the registry value.
        If CDbl(ToolboxModule.ExcelApp.Version) < 15 Then
            ToolboxModule.WriteRegistryValue("", "")
        End If
        Me.Timer1.Dispose()
        Me.Timer1 = Nothing
    End Sub

    Public Sub 添加菜单()
        Dim m_Name As Microsoft.Office.Core.MsoControlType = Microsoft.Office.Core.MsoControlType.msoControlButton

        ' The hidden button is inserted at position 1 with Temporary:=True, so the application
        ' drops it when it closes. Its reference is kept in ToolboxModule and read back from
        ' MenuCTCX.
        ToolboxModule.MenuCTCX = ToolboxModule.ExcelApp.CommandBars.Item("Cell").Controls.Add(m_Name, , , 1, True)
        Dim quxiao As CommandBarButton
        quxiao = ToolboxModule.MenuCTCX
        quxiao.Caption = "不可删除菜单"
        quxiao.Tag = "不可删除菜单"
        quxiao.Visible = False '不可见
        quxiao.FaceId = 620

        ' "11.0" passes this test but "12.0" does not, so only those older versions get the
        ' restart button.
        If CDbl(ToolboxModule.ExcelApp.Version) <= 11 Then
            Me.CBMenuRestart = ToolboxModule.ExcelApp.CommandBars.Item("Cell").Controls.Add(m_Name, , , , True)
            Dim CBMenu10bengi As CommandBarButton
            CBMenu10bengi = Me.CBMenuRestart
            CBMenu10bengi.Caption = "立即重启"
            CBMenu10bengi.Tag = "立即重启"
            ' The button has no position, so it is appended at the end of the menu. BeginGroup
            ' draws a separator above it.
            CBMenu10bengi.BeginGroup = True
        End If

        ' Each of the following buttons is appended after the existing controls and is also
        ' temporary. Its Caption and Tag carry the same text.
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


    Private Sub Workbook_NewWorkbook(ByVal Wb As Microsoft.Office.Interop.Excel.Workbook) Handles Application.NewWorkbook
    End Sub
    Private Sub Workbook_Activate(ByVal Wb As Microsoft.Office.Interop.Excel.Workbook) Handles Application.WorkbookActivate
    End Sub
    ''' <summary>
    ''' Both a new sheet and a sheet switch rebuild the navigation.
    ''' </summary>
    Private Sub Workbook_NewSheet(ByVal Wb As Microsoft.Office.Interop.Excel.Workbook, ByVal Sh As Object) Handles Application.WorkbookNewSheet
        刷新导航()
    End Sub
    Private Sub Workbook_SheetActivate(ByVal Sh As Object) Handles Application.SheetActivate
        刷新导航()
    End Sub
    ''' <summary>
    ''' Cancel is never set here, so the save or close goes ahead after Clear2013FZKCH has run.
    ''' </summary>
    Private Sub Workbook_BeforeSave(ByVal Wb As Microsoft.Office.Interop.Excel.Workbook, ByVal SaveAsUI As Boolean, ByRef Cancel As Boolean) Handles Application.WorkbookBeforeSave
        Clear2013FZKCH(Wb)

    End Sub
    Private Sub Workbook_BeforeClose(ByVal Wb As Microsoft.Office.Interop.Excel.Workbook, ByRef Cancel As Boolean) Handles Application.WorkbookBeforeClose
        Clear2013FZKCH(Wb)
    End Sub

    Private Sub Workbook_openz(ByVal Wb As Microsoft.Office.Interop.Excel.Workbook) Handles Application.WorkbookOpen


    End Sub
    Private Sub Workbook_activateZZ(ByVal Wb As Microsoft.Office.Interop.Excel.Workbook, ByVal Wn As Microsoft.Office.Interop.Excel.Window) Handles Application.WindowActivate
    End Sub

End Class
