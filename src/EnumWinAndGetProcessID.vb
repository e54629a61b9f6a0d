' Counts the workbook windows that belong to the current process by walking every top-level
' window. GetWorkbooksCount resets the shared WorkbooksCount and passes VisibleWindow to
' EnumWindows. For each unowned ExcelMainWindowClass window with a non-empty title in this
' process, VisibleWindow finds its XLDESKTOP child and adds one per EXCEL7 child.
Partial Public Class EnumWinAndGetProcessID
    Private Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    Private Declare Function FindWindowEx Lib "user32" Alias "FindWindowExA" (ByVal hWnd1 As Integer, ByVal hWnd2 As Integer, ByVal lpsz1 As String, ByVal lpsz2 As String) As Integer
    Private Declare Function EnumWindows Lib "user32" Alias "EnumWindows" (ByVal lpEnumFunc As EnumWindowsProc, ByVal lParam As Integer) As Integer
    Private Declare Function GetClassName Lib "user32" Alias "GetClassNameA" (ByVal hWnd As Integer, ByVal lpClassName As String, ByVal nMaxCount As Integer) As Integer
    Private Declare Function GetWindowText Lib "user32" Alias "GetWindowTextA" (ByVal hWnd As Integer, ByVal lpString As String, ByVal cch As Integer) As Integer
    Private Declare Function GetWindow Lib "user32" Alias "GetWindow" (ByVal hWnd As Integer, ByVal w As Integer) As Integer
    Private Declare Function GetWindowThreadProcessId Lib "user32" (ByVal hWnd As Integer, _
       ByRef lpdwProcessId As Integer) As Integer
    Private Declare Function GetCurrentProcessId Lib "kernel32" () As Integer

    ''' <summary>The callback EnumWindows calls for each top-level window; False stops the enumeration.</summary>
    Private Delegate Function EnumWindowsProc(ByVal hWnd As Integer) As Boolean

    ''' <summary>
    ''' Filled only by VisibleWindow during an enumeration, so it is meaningful only as returned by
    ''' GetWorkbooksCount.
    ''' </summary>
    Private Shared WorkbooksCount As Integer = 0

    Private Shared Function GetClassN(ByVal WinWnd As Integer) As String
        Dim bfClassName As String, r As Long
        ' GetClassName returns the number of characters it copied, so Left trims the 256-space
        ' padding; a return of 0 yields an empty string.
        bfClassName = Space(256)
        r = GetClassName(WinWnd, bfClassName, 256)
        Return Left(bfClassName, r)
    End Function

    Public Shared Function GetWindowTextFunc(ByVal WinWnd As Integer) As String
        Dim bfWindowText As String
        Dim longbfWindowText As Long
        bfWindowText = Space(256)
        longbfWindowText = GetWindowText(WinWnd, bfWindowText, 256) '用api函数GetWindowText取得窗口文本
        Return Left(bfWindowText, longbfWindowText)
    End Function

    Public Shared Function GetWorkbooksCount() As Integer
        Try
            '此处将0赋值于全局变量count的目的在于，让全局变量count每次运行时都是从零开始计数
            WorkbooksCount = 0
            ' EnumWindows calls VisibleWindow for every top-level window before it returns, so the
            ' count is complete when it is returned below. Any exception is swallowed and the
            ' count reached so far is returned.
            EnumWindows(AddressOf VisibleWindow, 0) '用API函数ENUMWINDOWS过程VisibleWindow,该过程枚举活动窗体的情况。
        Catch ex As Exception
        End Try
        Return WorkbooksCount
    End Function

    Private Shared Function VisibleWindow(ByVal WinWnd As Long) As Boolean
        Dim currentid As Integer
        Dim wPid As Integer
        Dim hDesktop As Integer
        Dim hWnd As Integer
        Try
            currentid = GetCurrentProcessId()
            wPid = 0
            If GetClassN(WinWnd) = "ExcelMainWindowClass" Then
                If GetWindowTextFunc(WinWnd) <> "" Then                      '若标题不为空
                    ' Passing 4 (GW_OWNER) returns the owner window, so 0 means the window has no
                    ' owner.
                    If GetWindow(WinWnd, 4) = 0 Then
                        wPid = 0
                        GetWindowThreadProcessId(WinWnd, wPid) '用API函数GetWindowThreadProcessId()求出窗口所属进程的ID
                        ' Excel windows owned by other processes fail this test and add nothing.
                        If currentid = wPid Then
                            hDesktop = FindWindowEx(WinWnd, 0, "XLDESKTOP", vbNullString)
                            If hDesktop <> 0 Then
                                hWnd = 0
                                hWnd = FindWindowEx(hDesktop, 0, "EXCEL7", vbNullString)
                                Do While hWnd <> 0
                                    WorkbooksCount = WorkbooksCount + 1
                                    ' Passing the previous child as the second handle resumes the
                                    ' search after it. With three EXCEL7 children, the count rises
                                    ' by 3 and the fourth call returns 0, which ends the loop.
                                    hWnd = FindWindowEx(hDesktop, hWnd, "EXCEL7", vbNullString)
                                Loop
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Returning True keeps the enumeration going, so every matching main window in this
        ' process adds to the count.
        Return True
    End Function
End Class
