' Out of the build: the members of WindowHooks whose targets stand in no file under any name:
' RefreshTabs (ProcessPendingRefresh), ActivateTab (HookCallback, the hook procedure nothing
' installs) and ExcelHelper.Shutdown (ShutdownHost) (README). They go back to WindowHooks.vb once
' those exist.
Imports ExcelTools
Imports ResourceStrings

Namespace Global.ExcelWindowHooks
Partial Module WindowHooks

    Public Sub ProcessPendingRefresh()
        Try
            If RefreshPending Then
                RefreshTabs()
                ' The flag is cleared only after RefreshTabs returns; if it throws, the flag stays
                ' set and the next call retries.
                RefreshPending = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The call back hook function.
    ''' </summary>
    Private Function HookCallback(ByVal nCode As Integer, ByVal wParam As Integer, ByVal lParam As HookContext) As Integer
        Dim lPop As Integer
        Try
            ' By the hook contract, a negative nCode must go straight to CallNextHookEx without
            ' any processing of the message.
            If nCode < 0 Then
                Return CallNextHookEx(hookId, nCode, New IntPtr(wParam), lParam.Window)
            End If

            ' While hookPaused is set, the message is still passed on; only the tab switch is
            ' suppressed.
            If nCode = 0 AndAlso Not hookPaused Then
                If lParam.LParam = New IntPtr(3) Or lParam.LParam = New IntPtr(5) Then
                    Dim hostHwnd As Integer = GetApplicationHandle(ExcelHelper.ExcelApp)
                    lPop = FindWindowEx(hostHwnd, 0, StringTable.GetString(60130), Nothing)
                    ' The first tab is activated only when the Message field equals the child
                    ' window found under Excel's main window; if that lookup fails, FindWindowEx
                    ' returns 0.
                    If lParam.Message = lPop Then
                        ActivateTab(0)
                    End If
                End If
            End If

            ' Every path, including the exception path, chains to the next hook so other hooks
            ' still see the message.
            Return CallNextHookEx(hookId, nCode, New IntPtr(wParam), lParam.Window)
        Catch ex As Exception
            Return CallNextHookEx(hookId, nCode, New IntPtr(wParam), lParam.Window)
        End Try
    End Function

    Friend Sub ShutdownHost()
        ExcelHelper.Shutdown()
    End Sub

End Module
End Namespace
