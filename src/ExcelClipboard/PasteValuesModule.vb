' Installs a keyboard hook on the calling thread that turns a configurable function key into a
' paste of clipboard contents into the active Excel selection. InstallHook registers
' KeyboardHookProc with Windows, so it must run on the thread whose keys are to be caught. Each
' key event then passes through KeyboardHookProc. It reads stored settings, works out the hotkey,
' and on the hotkey's key-down chooses a paste method from the clipboard formats. Module fields
' hold the delegate, the hook handle and a flag that blocks re-entry during a paste.
Imports EXCEL必备工具箱
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.CompilerServices
Imports Excel = Microsoft.Office.Interop.Excel

Namespace Global.ExcelClipboard
Module PasteValuesModule

    Delegate Function HookProcedure(nCode As Integer, wParam As Integer, lParam As Integer) As Integer

    <DllImport("kernel32.dll", EntryPoint:="GetCurrentThreadId")>
    Private Function GetCurrentThreadId() As UInteger
    End Function

    <DllImport("user32.dll", EntryPoint:="SetWindowsHookEx")>
    Private Function SetWindowsHookEx(idHook As Integer, lpfn As HookProcedure, hMod As Integer, dwThreadId As UInteger) As Integer
    End Function

    <DllImport("user32.dll", EntryPoint:="UnhookWindowsHookEx")>
    Private Function UnhookWindowsHookEx(hhk As Integer) As Boolean
    End Function

    <DllImport("user32.dll", EntryPoint:="CallNextHookEx")>
    Private Function CallNextHookEx(hhk As Integer, nCode As Integer, wParam As Integer, lParam As Integer) As Integer
    End Function

    Private Declare Function GetActiveWindow Lib "user32" () As Integer
    Private Declare Function SetActiveWindow Lib "user32" (hWnd As Integer) As Integer
    Private Declare Function IsWindow Lib "user32" (hWnd As Integer) As Integer

    ''' <summary>
    ''' Kept in a module field so the delegate given to native code stays referenced and is not
    ''' garbage collected while the hook is installed.
    ''' </summary>
    Private hookProc As HookProcedure = Nothing
    Private hookHandle As Integer
    ''' <summary>
    ''' Set for the length of one paste so that a hotkey press arriving meanwhile, for example while
    ''' the message box pumps messages, is not handled a second time.
    ''' </summary>
    Private isPasting As Boolean = False

    Public Sub InstallHook()
        Dim threadId As UInteger = GetCurrentThreadId()
        hookProc = AddressOf KeyboardHookProc
        ' Hook type 2 is WH_KEYBOARD. With module 0 and the current thread id, it sees only this
        ' thread's keyboard messages, and the handle it returns is passed on to every
        ' CallNextHookEx call.
        hookHandle = SetWindowsHookEx(2, hookProc, 0, threadId)
    End Sub

    Private Function KeyboardHookProc(nCode As Integer, wParam As Integer, lParam As Integer) As Integer
        Dim hotKey As Integer
        Dim app As Excel.Application
        Dim target As Excel.Range
        Dim sheet As Excel.Worksheet
        Dim formats() As String
        Dim setting As String

        Try
            ' Only code 0 (HC_ACTION) is processed, and every other code is handed on unchanged.
            If nCode <> 0 Then
                Return CallNextHookEx(hookHandle, nCode, wParam, lParam)
            End If

            setting = Toolbox.ExcelAppProvider.tCCA5hQnLYR(Resources.Initializer.lcgAEqy1utG(314012))
            hotKey = 0

            ' For WH_KEYBOARD, bit 31 of lParam is set on key release, so a positive signed value
            ' means a key-down event.
            If lParam > 0 Then
                If HostContext.HUgbERjBVE IsNot Nothing Then
                    ' When the window held by HostContext.HUgbERjBVE is the active one, activation
                    ' moves to its parent handle, but only if that handle still names a window.
                    If New IntPtr(GetActiveWindow()) = HostContext.HUgbERjBVE.Handle Then
                        If IsWindow(HostContext.HUgbERjBVE.ParentHandle) <> 0 Then
                            SetActiveWindow(HostContext.HUgbERjBVE.ParentHandle)
                        End If
                    End If
                End If
            End If

            If setting <> Resources.Initializer.lcgAEqy1utG(31516) Then
                setting = Toolbox.ExcelAppProvider.tCCA5hQnLYR(Resources.Initializer.lcgAEqy1utG(304818))
                If setting = "" Then
                    setting = Resources.Initializer.lcgAEqy1utG(75700)
                End If
                ' Drops the first character and adds 111 to the number that remains, matching
                ' virtual-key codes that start at F1 = 112. For example, a remainder of 5 gives
                ' 116, the code of F5. A remainder that is not a number makes CInt throw, which
                ' lands in the Catch block.
                setting = Right(setting, Len(setting) - 1)
                hotKey = 111 + CInt(setting)

                If wParam = hotKey And lParam > 0 Then
                    If Not isPasting Then
                        ' When this check is true, the procedure returns 0 without setting
                        ' isPasting and without calling the next hook.
                        If CBool(HostContext.XFmb8dinLl(0)) Then
                            Return 0
                        End If

                        isPasting = True

                        If Len(Clipboard.GetText()) = 0 Then
                            MsgBox(Resources.Initializer.lcgAEqy1utG(304904), MsgBoxStyle.Information, Resources.Initializer.lcgAEqy1utG(3716))
                        Else
                            app = Toolbox.ExcelAppProvider.dIdAFOjvTOi
                            If app.Workbooks.Count > 0 Then
                                If TypeName(app.Selection) = Resources.Initializer.lcgAEqy1utG(4608) Then
                                    target = CType(NewLateBinding.LateGet(Toolbox.ExcelAppProvider.dIdAFOjvTOi.Selection, Nothing, Resources.Initializer.lcgAEqy1utG(32674), New Object() {1}, Nothing, Nothing, Nothing), Excel.Range)
                                    sheet = CType(Toolbox.ExcelAppProvider.dIdAFOjvTOi.ActiveSheet, Excel.Worksheet)
                                    ' Stretches the range from the first cell to the sheet's last
                                    ' row and column. On a sheet of 1,048,576 rows with the cell
                                    ' in row 3, the height becomes 1,048,574.
                                    target = target.Resize(sheet.Rows.Count - target.Row + 1, sheet.Columns.Count - target.Column + 1)
                                    StatusReporter.vfaTgekjS9C(target)

                                    formats = Clipboard.GetDataObject().GetFormats()
                                    If formats.Length > 0 Then
                                        ' Any of three clipboard formats selects a values-only
                                        ' paste into the selection. A fourth format calls a member
                                        ' on the sheet with a string and True, and any other
                                        ' format calls a member with no arguments.
                                        If formats.Contains(Resources.Initializer.lcgAEqy1utG(314060)) OrElse formats.Contains(Resources.Initializer.lcgAEqy1utG(314074)) OrElse formats.Contains(Resources.Initializer.lcgAEqy1utG(314088)) Then
                                            NewLateBinding.LateCall(Toolbox.ExcelAppProvider.dIdAFOjvTOi.Selection, Nothing, Resources.Initializer.lcgAEqy1utG(146424), New Object() {Excel.XlPasteType.xlPasteValues}, New String() {Resources.Initializer.lcgAEqy1utG(146452)}, Nothing, Nothing, True)
                                        ElseIf formats.Contains(Resources.Initializer.lcgAEqy1utG(314104)) Then
                                            NewLateBinding.LateCall(app.ActiveSheet, Nothing, Resources.Initializer.lcgAEqy1utG(146424), New Object() {Resources.Initializer.lcgAEqy1utG(314130), True}, New String() {Resources.Initializer.lcgAEqy1utG(314142), Resources.Initializer.lcgAEqy1utG(314158)}, Nothing, Nothing, True)
                                        Else
                                            NewLateBinding.LateCall(app.ActiveSheet, Nothing, Resources.Initializer.lcgAEqy1utG(146452), New Object() {}, Nothing, Nothing, Nothing, True)
                                        End If
                                    End If

                                    StatusReporter.SsNTgXYRmVQ(Resources.Initializer.lcgAEqy1utG(304872))
                                End If
                            End If
                            app = Nothing
                        End If

                        isPasting = False
                        ' Returning nonzero stops the hotkey from reaching Excel. This also
                        ' happens when the clipboard text is empty, no workbook is open, or the
                        ' selection has another type.
                        Return 1
                    End If
                End If
            End If
        Catch ex As Exception
            ' For error numbers 0 and 5 the key goes on to the next hook; other errors swallow
            ' the key.
            isPasting = False
            If Not (Err.Number = 0 Or Err.Number = 5) Then
                Toolbox.ExcelAppProvider.ybHA5Rf8ZAg()
                isPasting = False
                Return 1
            End If
        End Try

        ' Reached for keys that don't match, key releases, the case where the first setting equals
        ' the compared resource value, and errors 0 or 5.
        Return CallNextHookEx(hookHandle, nCode, wParam, lParam)
    End Function

End Module
End Namespace
