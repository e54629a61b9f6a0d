' Installs a keyboard hook on the current thread that watches for a configured function key,
' checked only when one setting does not match a fixed resource string. On that key press it
' pastes clipboard text as values from the current selection to the sheet's far edge, then runs a
' follow-up command. InstallHook must run first so that hookHandle is set before KeyboardProc
' forwards events. The busy flag stops the handler from re-entering while a paste is under way.
Imports EXCEL必备工具箱
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.CompilerServices
Imports AppContext
Imports StringResources
Imports Excel = Microsoft.Office.Interop.Excel

Namespace Global.ClipboardTools
Module ClipboardPaster
    Private Delegate Function HookProcedure(ByVal nCode As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' Holding the delegate in a field keeps the garbage collector from freeing it while native
    ''' code still calls it.
    ''' </summary>
    Private hookProc As HookProcedure = Nothing
    Private hookHandle As Integer
    Private busy As Boolean = False

    <DllImport("kernel32.dll")> _
    Private Function GetCurrentThreadId() As UInt32
    End Function
    <DllImport("user32.dll")> _
    Private Function SetWindowsHookEx(ByVal idHook As Integer, ByVal lpfn As HookProcedure, ByVal hMod As Integer, ByVal dwThreadId As UInt32) As Integer
    End Function
    <DllImport("user32.dll")> _
    Private Function UnhookWindowsHookEx(ByVal idHook As Integer) As Boolean
    End Function
    <DllImport("user32.dll")> _
    Private Function CallNextHookEx(ByVal idHook As Integer, ByVal nCode As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    Public Sub InstallHook()
        Dim threadId As UInt32
        threadId = GetCurrentThreadId()
        hookProc = New HookProcedure(AddressOf KeyboardProc)
        ' Hook type 2 is WH_KEYBOARD; a zero module handle with a thread id limits the hook to
        ' this thread's keystrokes.
        hookHandle = SetWindowsHookEx(2, hookProc, 0, threadId)
    End Sub

    Private Function KeyboardProc(ByVal nCode As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
        Dim result As Integer
        Dim hotkey As String
        Dim target As Excel.Range
        Dim app As Excel.Application
        Try
            ' Any nonzero code is passed straight down the hook chain without inspection.
            If nCode <> 0 Then
                result = CallNextHookEx(hookHandle, nCode, wParam, lParam)
                Return result
            End If
            hotkey = CStr(ExcelApp.ReadSetting(StringTable.GetString(25948)))
            If hotkey <> StringTable.GetString(25996) Then
                hotkey = CStr(ExcelApp.ReadSetting(StringTable.GetString(28280)))
                If hotkey = "" Then
                    hotkey = StringTable.GetString(28334)
                End If
                ' Drops the first character and parses the rest as a number: a remainder of 5
                ' gives 111 + 5 = 116, the virtual-key code for F5.
                hotkey = Right(hotkey, Len(hotkey) - 1)
                Dim keyCode As Integer = 111 + CInt(hotkey)
                ' A positive lParam means bit 31 is clear, so only key-down events trigger the
                ' paste.
                If (wParam = keyCode And lParam > 0) AndAlso Not busy Then
                    busy = True
                    If Len(Clipboard.GetText()) = 0 Then
                        MsgBox(StringTable.GetString(28342), MsgBoxStyle.Information, StringTable.GetString(18102))
                    Else
                        app = ExcelApp.Application
                        If TypeName(app.Selection) = StringTable.GetString(18404) Then
                            target = CType(NewLateBinding.LateGet(ExcelApp.Application.Selection, Nothing, StringTable.GetString(22628), New Object() {1}, Nothing, Nothing, Nothing), Excel.Range)
                            Dim sheet As Excel.Worksheet = CType(ExcelApp.Application.ActiveSheet, Excel.Worksheet)
                            ' Stretches the first-cell range to the last row and column: from row
                            ' 10 on a 1,048,576-row sheet, that is 1,048,567 rows.
                            target = target.Resize(sheet.Rows.Count - target.Row + 1, sheet.Columns.Count - target.Column + 1)
                            RangeHelper.RangeHelper.SelectRange(target)
                            NewLateBinding.LateCall(app.Selection, Nothing, StringTable.GetString(28474), New Object() {Excel.XlPasteType.xlPasteValues}, New String() {StringTable.GetString(19990)}, Nothing, Nothing, True)
                            RangeHelper.RangeHelper.Execute(StringTable.GetString(28502))
                        End If
                        app = Nothing
                    End If
                    busy = False
                    ' Returning 1 swallows the keystroke so Excel never sees the hotkey.
                    result = 1
                    Return result
                End If
            End If
        Catch ex As Exception
            busy = False
            ' Error numbers 0 and 5 fall through to normal chaining; other errors release the
            ' application and swallow the key.
            If Not (Err.Number = 0 Or Err.Number = 5) Then
                ExcelApp.Release()
                busy = False
                result = 1
                Return result
            End If
        End Try
        Return CallNextHookEx(hookHandle, nCode, wParam, lParam)
    End Function
End Module
End Namespace
