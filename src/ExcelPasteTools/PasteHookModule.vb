' Installs a Windows hook on the current thread and uses its callback to turn a configurable key
' press into a values-only paste into the active Excel selection. InstallHook registers hook_Proc
' and stores the hook handle in gHook, which hook_Proc passes to CallNextHookEx, so InstallHook
' must run first. Each callback may first return focus to the parent of a tracked popup form. It
' then reads settings to compute the trigger key. On that key it backs up the target area for
' undo, pastes values and records the step. Handled presses return 1 so the message stops there,
' and all others go to the next hook.
Imports EXCEL必备工具箱
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.CompilerServices
Imports Excel = Microsoft.Office.Interop.Excel

Namespace Global.ExcelPasteTools
Module PasteHookModule

    ''' <summary>
    ''' 设置一个消息钩子
    ''' </summary>
    ''' <param name="idHook">钩子类型</param>
    ''' <param name="lpfn">回调函数指针</param>
    ''' <param name="hInstance">实例句柄</param>
    ''' <param name="threadId">线程id</param>
    ''' <returns>非0，成功</returns>
    <DllImport("user32.dll", EntryPoint:="SetWindowsHookEx")>
    Private Function SetWindowsHookEx(
        ByVal idHook As Integer,
        ByVal lpfn As HookProcedure,
        ByVal hInstance As Integer,
        ByVal threadId As UInteger) As Integer
    End Function

    ''' <summary>
    ''' 卸载消息钩子
    ''' </summary>
    ''' <param name="hhk"></param>
    ''' <returns></returns>
    <DllImport("user32.dll", EntryPoint:="UnhookWindowsHookEx")>
    Private Function UnhookWindowsHookEx(ByVal hhk As Integer) As Boolean
    End Function

    ''' <summary>
    ''' 消息钩子回调函数指针类型
    ''' </summary>
    Private Delegate Function HookProcedure(ByVal nCode As Integer,
                                            ByVal wParam As Integer,
                                            ByVal lParam As Integer) As Integer


    ''' <summary>
    ''' 钩子回调过程处理方法
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="CallNextHookEx")>
    Private Function CallNextHookEx(
            ByVal hhk As Integer,
            ByVal nCode As Integer,
            ByVal wParam As Integer,
            ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' 获取线程id
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="GetCurrentThreadId")>
    Private Function GetCurrentThreadId() As UInteger
    End Function

    Private Declare Function GetActiveWindow Lib "user32" () As Integer

    Private Declare Function SetActiveWindow Lib "user32" (ByVal hwnd As Integer) As Integer

    Private Declare Function IsWindow Lib "user32" (ByVal hwnd As Integer) As Integer

    ''' <summary>
    ''' Holding the delegate in a field keeps it from being garbage-collected while native code
    ''' still calls it through the pointer given to SetWindowsHookEx.
    ''' </summary>
    Private _called As HookProcedure = Nothing
    Private gHook As Integer

    ''' <summary>
    ''' 开始钩子
    ''' </summary>
    Public Sub InstallHook()
        '获取线程id
        Dim tid As UInteger = GetCurrentThreadId()
        '初始化我们的回调函数指针

        _called = New HookProcedure(AddressOf hook_Proc)
        ' Hook type 2 with a zero instance handle and the current thread id gives a hook local to
        ' this thread; gHook keeps the handle for CallNextHookEx.
        gHook = SetWindowsHookEx(2, _called, 0, tid)

    End Sub

    ''' <summary>
    ''' Re-entry guard: MsgBox and the paste can pump messages that reach this hook again, so a
    ''' second trigger is ignored while one is in progress.
    ''' </summary>
    Dim _enableEvent As Boolean = False
    ' 过程处理
    Private Function hook_Proc(ByVal nCode As Integer,
                               ByVal wParam As Integer,
                               ByVal lParam As Integer) As Integer

        Dim c As Integer
        Dim strSelect As String
        Dim app As Excel.Application
        Try
            ' A nonzero nCode means the message must go straight to the next hook without being
            ' handled here.
            If nCode <> 0 Then
                c = CallNextHookEx(gHook, nCode, wParam, lParam)
                Return c
            End If

            strSelect = ExcelTools.ExcelHelper.ReadSetting(StringResources.StringLookup.GetString(225364))
            Dim keyCode As Integer = 0
            ' A positive lParam (sign bit clear) is treated as a key press; the same test gates
            ' the trigger below.
            If lParam > 0 Then
                '我们激活的是否是我们想要处理的弹出窗体
                If ExcelWindowHooks.WindowHooks.CurrentTabForm IsNot Nothing AndAlso
                    New IntPtr(GetActiveWindow()) = ExcelWindowHooks.WindowHooks.CurrentTabForm.Handle AndAlso
                    IsWindow(ExcelWindowHooks.WindowHooks.CurrentTabForm.ParentHandle) <> 0 Then
                    ' When the tracked popup is the active window and its parent still exists,
                    ' focus returns to the parent window.
                    SetActiveWindow(ExcelWindowHooks.WindowHooks.CurrentTabForm.ParentHandle)
                End If
            End If

            ' The shortcut is only processed when the first setting differs from this resource
            ' value.
            If strSelect <> StringResources.StringLookup.GetString(4984) Then
                strSelect = ExcelTools.ExcelHelper.ReadSetting(StringResources.StringLookup.GetString(215594))
                If strSelect = "" Then
                    ' The fallback keeps strSelect non-empty before its first character is cut
                    ' off.
                    strSelect = StringResources.StringLookup.GetString(30058)
                End If
                strSelect = Right(strSelect, Len(strSelect) - 1)
                ' Worked example: a setting of "X5" becomes "5" after the cut above, so keyCode is
                ' 111 + 5 = 116.
                keyCode = 111 + CInt(strSelect)

                If (wParam = keyCode And lParam > 0) AndAlso Not _enableEvent Then
                    '我们只做一次
                    _enableEvent = True
                    If Len(Clipboard.GetText()) = 0 Then
                        MsgBox(StringResources.StringLookup.GetString(215680), MsgBoxStyle.Information, StringResources.StringLookup.GetString(1158))
                    Else
                        app = ExcelTools.ExcelHelper.ExcelApp
                        If TypeName(app.Selection) = StringResources.StringLookup.GetString(1166) Then
                            Dim rng As Excel.Range = CType(CallByName(ExcelTools.ExcelHelper.ExcelApp.Selection, StringResources.StringLookup.GetString(2080), CallType.Get, 1), Excel.Range)
                            Dim sheet As Excel.Worksheet = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)
                            ' Stretches the range from its top-left cell to the sheet's last row
                            ' and column, e.g. Row 3 on a 100-row sheet gives 100 - 3 + 1 = 98
                            ' rows (rows 3 to 100).
                            rng = rng.Resize(sheet.Rows.Count - rng.Row + 1, sheet.Columns.Count - rng.Column + 1)
                            ' The backup must come before the paste so the undo record holds the
                            ' cells' earlier contents.
                            ExcelTools.ExcelHelper.UndoRecord.BackupRange(rng, 0)
                            NewLateBinding.LateCall(app.Selection, Nothing, StringResources.StringLookup.GetString(68164), New Object() {Excel.XlPasteType.xlPasteValues}, New String() {StringResources.StringLookup.GetString(68192)}, Nothing, Nothing, True)
                            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(StringResources.StringLookup.GetString(215648))
                        End If
                        app = Nothing
                    End If
                    _enableEvent = False
                    ' Returning 1 without calling CallNextHookEx keeps the trigger key from
                    ' reaching Excel.
                    c = 1
                    Return c
                End If
            End If
        Catch ex As Exception
            _enableEvent = False
            ' Errors numbered 0 or 5 fall through and pass the message on; any other error is
            ' reported and the key is swallowed.
            If Not (Err.Number = 0 Or Err.Number = 5) Then
                ExcelTools.ExcelHelper.MsgErr()
                _enableEvent = False
                c = 1
                Return c
            End If
        End Try

        c = CallNextHookEx(gHook, nCode, wParam, lParam)
        Return c

    End Function

End Module
End Namespace
