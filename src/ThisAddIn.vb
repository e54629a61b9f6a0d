Imports system.drawing, System.IO, System.IO.Compression, system.Text.RegularExpressions, System.Xml
Imports EXCEL = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Excel
Imports ExcelTools.ExcelHelper
Public Class ThisAddIn
    '声明全局对象或变量
    Dim WithEvents waTm As System.Timers.Timer
    Private m_AutomationService As 撤销操作类

    ''' <summary>
    ''' Excel asks for this object when an automation client reads the add-in's Object property. It
    ''' is created once and the same instance is returned each time, so every client shares one
    ''' 撤销操作类.
    ''' </summary>
    Protected Overrides Function RequestComAddInAutomationService() As Object
        If m_AutomationService Is Nothing Then
            m_AutomationService = New 撤销操作类()
        End If
        Return m_AutomationService
    End Function
    Private WithEvents m_CommandBarButton9 As Microsoft.Office.Core.CommandBarButton
    Private WithEvents m_CommandBarButton10 As Microsoft.Office.Core.CommandBarButton
    Private WithEvents m_CommandBarButton11 As Microsoft.Office.Core.CommandBarButton
    Private WithEvents m_CommandBarButton14 As Microsoft.Office.Core.CommandBarButton
    Private WithEvents m_CommandBarButton26 As Microsoft.Office.Core.CommandBarButton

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
    ''' <summary>
    ''' This is an Application-level event, so a sheet added to any open workbook refreshes the
    ''' navigation.
    ''' </summary>
    Private Sub Application_WorkbookNewSheet(ByVal Wb As Workbook, ByVal Sh As Object) Handles Application.WorkbookNewSheet
        刷新导航()
    End Sub
    Private Sub Application_WorkbookDeactivate(ByVal Wb As Object)
        刷新导航()
    End Sub
    ''' <summary>
    ''' Cancel is left False, so the save always goes ahead after the cleanup.
    ''' </summary>
    Private Sub Application_WorkbookBeforeSave(ByVal Wb As Workbook, ByVal SaveAsUI As Boolean, ByRef Cancel As Boolean) Handles Application.WorkbookBeforeSave
        '文件保存的时候发生
        Clear2013FZKCH(Wb)
    End Sub
    ''' <summary>
    ''' This also runs on close, so a workbook closed without a further save is handled too. Cancel
    ''' is left unchanged, so closing is never blocked here.
    ''' </summary>
    Private Sub Application_WorkbookBeforeClose(ByVal Wb As Workbook, ByRef Cancel As Boolean) Handles Application.WorkbookBeforeClose
        '文件关闭的时候发生
        Clear2013FZKCH(Wb)
    End Sub

End Class
