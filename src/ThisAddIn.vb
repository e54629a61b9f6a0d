' Excel add-in class that exposes one lazily created 撤销操作类 object to COM automation callers and
' calls 刷新导航 when a workbook is deactivated, alongside a timer and command bar buttons declared
' WithEvents.
Imports system.drawing, System.IO, System.IO.Compression, system.Text.RegularExpressions, System.Xml
Imports EXCEL = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Excel
Imports ExcelTools.ExcelHelper
Public Class ThisAddIn
    '声明全局对象或变量
    Dim WithEvents waTm As System.Timers.Timer
    Private m_AutomationService As 撤销操作类

    ''' <summary>
    ''' The instance is created on the first request and cached, so every later request returns the
    ''' same object.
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

    ''' <summary>
    ''' The workbook argument is ignored; only the refresh runs.
    ''' </summary>
    Private Sub Application_WorkbookDeactivate(ByVal Wb As Object)
        刷新导航()
    End Sub

End Class
