' The cell menu's click handlers. This file stays out of the build: the jobs they call
' (标尺, 部件栏, 导出表格, 搜索快捷键, 高级多级引用, 比对条件拼接, 超链接管理, 立即重启) stand in no file
' under any name. README names them.
Imports Microsoft.Office.Core
Imports ExcelTools.ExcelHelper

Partial Public Class ThisAddIn
    Private Sub m_CommandBarButton9_Click(CommandBarButton As Microsoft.Office.Core.CommandBarButton, ByRef Cancel As Boolean) Handles m_CommandBarButton9.Click
        标尺()
    End Sub
    Private Sub m_CommandBarButton10_Click(CommandBarButton As Microsoft.Office.Core.CommandBarButton, ByRef Cancel As Boolean) Handles m_CommandBarButton10.Click
        部件栏()
    End Sub
    Private Sub m_CommandBarButton11_Click(CommandBarButton As Microsoft.Office.Core.CommandBarButton, ByRef Cancel As Boolean) Handles m_CommandBarButton11.Click
        导出表格()
    End Sub
    Private Sub m_CommandBarButton14_Click(CommandBarButton As Microsoft.Office.Core.CommandBarButton, ByRef Cancel As Boolean) Handles m_CommandBarButton14.Click
        搜索快捷键()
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
End Class
