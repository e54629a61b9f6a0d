Namespace Global.ExcelWindowHooks
Partial Module WindowHooks

    ''' <summary>The hook callback that SetWindowsHookEx takes: HookCallback's own signature.</summary>
    Public Delegate Function HookProcedure(ByVal nCode As Integer, ByVal wParam As Integer, ByVal lParam As HookContext) As Integer

End Module
End Namespace
