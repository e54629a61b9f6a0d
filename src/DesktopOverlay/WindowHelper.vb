' Wraps Excel interop calls behind Object-typed Friend helpers, so callers can find the cell under
' a screen point, read its row and column, test sheet protection and adjust conditional-format
' rules without using Excel types. A point goes through GetRangeObject to ResolveActiveCell, which
' returns Nothing instead of throwing, and the object it returns can then be passed to GetRow and
' GetColumn. The user32 and gdi32 functions and the Rect and Point2 structures declared here are
' for device-context drawing.
Imports EXCEL必备工具箱
Imports Excel = Microsoft.Office.Interop.Excel

Namespace Global.DesktopOverlay
Module WindowHelper
    '定义取窗口类名函数
    Private Declare Function GetDC Lib "user32" (ByVal hwnd As Integer) As Integer      '取得DC类
    Private Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    Private Declare Function FindWindowEx Lib "user32" Alias "FindWindowExA" (ByVal hWnd1 As Integer, ByVal hWnd2 As Integer, ByVal lpsz1 As String, ByVal lpsz2 As String) As Integer
    Private Declare Function GetWindowRect Lib "user32.dll" (ByVal hwnd As Integer, ByRef lpRect As Rect) As Integer
    Private Declare Function GetDesktopWindow Lib "user32" () As Integer    '获取窗口句柄
    Private Declare Function GetWindowDC Lib "user32.dll" (ByVal hWnd As Integer) As Integer
    Private Declare Function ScreenToClient Lib "user32" (ByVal hwnd As Integer, ByRef lpPoint As Point2) As Integer

    ''' <summary>
    ''' The fields run Left, Top, Right, Bottom, which is the order of the Win32 RECT structure, so
    ''' GetWindowRect can fill it ByRef.
    ''' </summary>
    Private Structure Rect       '定义矩计算DC大小
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure

    '定义用于指定坐标的Point数据类型
    Private Structure Point2
        Public X As Integer
        Public Y As Integer
    End Structure

    Private Declare Function CreateSolidBrush Lib "gdi32.dll" (ByVal crColor As Integer) As Integer      '创建画刷
    Private Declare Function SelectObject Lib "gdi32" (ByVal hdc As Integer, ByVal hObject As Integer) As Integer
    Private Declare Function SetROP2 Lib "gdi32" (ByVal hdc As Integer, ByVal nDrawMode As Integer) As Integer
    Private Declare Function SaveDC Lib "gdi32" (ByVal hdc As Integer) As Integer
    Private Declare Function Rectangle Lib "gdi32" (ByVal hdc As Integer, ByVal XLeft As Integer, ByVal YTop As Integer, ByVal XRight As Integer, ByVal YBottom As Integer) As Integer
    Private Declare Function RestoreDC Lib "gdi32" (ByVal hdc As Integer, ByVal nSavedDC As Integer) As Integer
    Private Declare Function ReleaseDC Lib "user32.dll" (ByVal hwnd As Integer, ByVal hdc As Integer) As Integer
    Private Declare Function DeleteObject Lib "gdi32.dll" (ByVal hObject As Integer) As Integer      '删除用过的画刷
    Private Declare Function MoveToEx Lib "gdi32" (ByVal hdc As Integer, ByVal X As Integer, ByVal Y As Integer, ByRef lpPoint As Point2) As Integer      '移动坐标
    Private Declare Function LineTo Lib "gdi32" (ByVal hdc As Integer, ByVal X As Integer, ByVal Y As Integer) As Integer


    ''' <summary>
    ''' a and b are screen pixel coordinates, as RangeFromPoint expects. Any failure gives Nothing:
    ''' no active window, an error from RangeFromPoint, or an object under the point (such as a
    ''' shape) that cannot be cast to Range.
    ''' </summary>
    Private Function ResolveActiveCell(ByVal a As Integer, ByVal b As Integer) As Excel.Range
        Try
            Dim rg As Object = Nothing
            rg = ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.RangeFromPoint(a, b)
            ' TypeName returns "Nothing" when RangeFromPoint found no object at the point.
            If TypeName(rg) = "Nothing" Then
                Return Nothing
            Else
                Return CType(rg, Excel.Range)
            End If
        Catch ex As Exception

            Return Nothing
        End Try
    End Function

    Friend Function ConvertStringValue(ByVal a As Object) As Object
        ' The value is passed to ReadSetting as a String, so any Object argument is first
        ' converted with CStr.
        Return ExcelTools.ExcelHelper.ReadSetting(CStr(a))
    End Function

    Friend Function GetColumn(ByVal a As Object) As Integer
        ' Nothing or a non-Range argument makes this throw, so callers should first check what
        ' GetRangeObject returned.
        Return CType(a, Excel.Range).Column
    End Function

    Friend Function GetRangeObject(ByVal a As Integer, ByVal b As Integer) As Object
        Return ResolveActiveCell(a, b)
    End Function

    Friend Function GetRow(ByVal a As Object) As Integer
        Return CType(a, Excel.Range).Row
    End Function

    Friend Function IsSheetProtected(ByVal a As Object) As Boolean
        ' This reflects only protection of cell contents, not protection of objects or scenarios.
        Return CType(a, Excel._Worksheet).ProtectContents
    End Function

    Friend Sub SetConditionFirstPriority(ByVal a As Object)
        ' Moves this rule to priority 1, so Excel evaluates it before the other rules on its
        ' range.
        CType(a, Excel.FormatCondition).SetFirstPriority()
    End Sub

    Friend Sub SetStopIfTrue(ByVal a As Object, ByVal b As Boolean)
        ' When b is True and this rule matches a cell, Excel skips the lower-priority rules for
        ' that cell.
        CType(a, Excel.FormatCondition).StopIfTrue = b
    End Sub

End Module
End Namespace
