' Gathers the Win32 declarations, shared state and small helpers that the window-hooking module
' uses to track Excel windows. Tab forms and native listeners are kept in dictionaries keyed by
' integer window handles, alongside a current form and a current listener. The hook handle lives
' in hookId, and RemoveHook unhooks it and zeroes it so that later calls do nothing. Thin wrappers
' cast late-bound Excel objects to interop types to read window handles and workbook counts.
Imports EXCEL必备工具箱
Imports System.Drawing
Imports ExcelTools
Imports ResourceStrings

Namespace Global.ExcelWindowHooks
Partial Module WindowHooks

    Private hookPaused As Boolean = False
    ''' <summary>
    ''' Read once, when the module is first initialised, so later changes to ExcelHelper.RetryCount
    ''' are not picked up here.
    ''' </summary>
    Private retryCount As Integer = ExcelHelper.RetryCount
    Public TabFormsByHandle As New Dictionary(Of Integer, MultiTabForm)
    Public CurrentTabForm As MultiTabForm
    Public ListenersByHandle As New Dictionary(Of Integer, NativeWindowListener)
    Public CurrentListener As NativeWindowListener
    Public ExcludedNames As New List(Of String)
    Public IncludedNames As New List(Of String)
    ''' <summary>
    ''' True unless the setting that ResolveString reads for string-table entry 105328 equals
    ''' string-table entry 3142. IIf evaluates both of its branches, and CBool turns the boxed
    ''' result back into a Boolean.
    ''' </summary>
    Public IsHostMatched As Boolean = CBool(IIf(CStr(ResolveString(StringTable.GetString(105328))) = CStr(GetStringById(3142)), False, True))
    Private hookCreated As Boolean = False
    ''' <summary>
    ''' The native hook keeps only a function pointer, so a delegate given to SetWindowsHookEx must
    ''' stay referenced in a field like this for as long as the hook is installed.
    ''' </summary>
    Public HookDelegate As HookProcedure = Nothing
    ''' <summary>
    ''' Zero means no hook is installed, and RemoveHook relies on that.
    ''' </summary>
    Private hookId As Integer = 0

    Private Declare Function GetCurrentThreadId Lib "kernel32.dll" () As Integer
    Private Declare Function SetWindowsHookEx Lib "user32.dll" (ByVal idHook As Integer, ByVal lpfn As HookProcedure, ByVal hmod As Integer, ByVal dwThreadId As Integer) As Integer
    Private Declare Function UnhookWindowsHookEx Lib "user32.dll" (ByVal hHook As Integer) As Boolean
    Private Declare Function CallNextHookEx Lib "user32.dll" (ByVal hHook As Integer, ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Integer
    Private Declare Function FindWindow% Lib "user32" Alias "FindWindowA" (ByVal lpClassName$, ByVal lpWindowName$)
    Private Declare Function FindWindowEx% Lib "user32" Alias "FindWindowExA" (ByVal hWnd1%, ByVal hWnd2%, ByVal lpsClassName$, ByVal lpsWindowName$)
    Private Declare Function MoveWindow% Lib "user32" (ByVal hWnd%, ByVal X%, ByVal Y%, ByVal nWidth%, ByVal nHeight%, ByVal bRepaint%)
    Private Declare Function SetParent% Lib "user32" (ByVal hWndChild%, ByVal hWndNewParent%)
    Private Declare Function GetWindowRect% Lib "user32.dll " (ByVal hWnd As Integer, ByRef lpRect As WindowBounds)
    Private Declare Function GetClientRect% Lib "user32" (ByVal hWnd%, ByRef lpRect As WindowBounds)
    Private Declare Function ScreenToClient Lib "user32" (ByVal hWnd As Integer, ByRef lppoint As Point) As Boolean
    Public Declare Function IsWindow% Lib "user32" (ByVal hWnd As Integer)
    Private Declare Function SendMessage% Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer)
    Private Declare Function SetForegroundWindow Lib "user32" (ByVal hWnd As Integer) As Integer
    Private Declare Function SetWindowLong% Lib "user32" Alias "SetWindowLongA" (ByVal hWnd As Integer, ByVal nIndex As Integer, ByVal dwNewLong As Integer)
    Private Declare Function SetWindowPos% Lib "user32" (ByVal hWnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer)
    Private Declare Function GetWindowLong% Lib "user32" Alias "GetWindowLongA" (ByVal hWnd As Integer, ByVal nIndex As Integer)
    Public Declare Function GetActiveWindow% Lib "user32" ()
    Public Declare Function SetActiveWindow% Lib "user32" (ByVal hWnd As Integer)
    Private Declare Function GetWindowText% Lib "user32" Alias "GetWindowTextA" (ByVal hWnd As Integer, ByVal lpString As String, ByVal cch As Integer)

    ''' <summary>
    ''' GetWindowText copies at most 255 characters plus a terminator into the 256-space buffer and
    ''' returns the count copied. For example, a return of 5 keeps the first five characters, and a
    ''' return of 0 gives an empty string.
    ''' </summary>
    Private Function GetControlText(ByVal hWnd As Integer) As String
        Dim s As String
        Dim cch As Long
        s = Space$(256)
        cch = GetWindowText(hWnd, s, 256)
        GetControlText = Left$(s, CInt(cch))
    End Function

    ''' <summary>
    ''' Remove the hook.
    ''' </summary>
    Public Sub RemoveHook()
        Try
            ' Zeroing hookId after unhooking makes repeated calls harmless. Any exception is
            ' swallowed, so a failed unhook is silent.
            If hookId <> 0 Then
                UnhookWindowsHookEx(hookId)
                hookId = 0
                RefreshPending = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Friend Function ResolveString(ByVal value As Object) As Object
        Return ExcelHelper.ReadSetting(CStr(value))
    End Function

    Friend Function GetStringById(ByVal id As Integer) As Object
        Return StringTable.GetString(id)
    End Function

    Friend Function IsWindowValid(ByVal hWnd As Integer) As Boolean
        Return IsWindow(hWnd)
    End Function

    ''' <summary>
    ''' The casts to interop types throw InvalidCastException if the object passed is not of that
    ''' type.
    ''' </summary>
    Friend Function GetApplicationHandle(ByVal app As Object) As Integer
        Return CType(app, Microsoft.Office.Interop.Excel._Application).Hwnd
    End Function

    Friend Function GetWindowHandle(ByVal window As Object) As Integer
        Return CType(window, Microsoft.Office.Interop.Excel.Window).Hwnd
    End Function

    Friend Function GetWorkbookCount(ByVal workbooks As Object) As Integer
        Return CType(workbooks, Microsoft.Office.Interop.Excel.Workbooks).Count
    End Function

    Public Structure HookContext
        Public Window As IntPtr
        Public WParam As IntPtr
        Public LParam As IntPtr
        Public Message As Integer
    End Structure

    ''' <summary>
    ''' Field order matches the Win32 RECT layout that GetWindowRect and GetClientRect fill by
    ''' reference, so it must not change. For example, Left 100 and Right 400 give a width of 300.
    ''' </summary>
    Public Structure WindowBounds
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure
End Module
End Namespace
