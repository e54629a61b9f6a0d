Namespace Global.ExcelWindowHooks
Partial Module WindowHooks

    ''' <summary>
    ''' The first child window of the given class under a window (0 when there is none): the tab
    ''' window looks up Excel's "MsoCommandBar" with it. No file held it; written from that caller.
    ''' </summary>
    Public Function FindChildWindow(ByVal parentHwnd As Integer, ByVal className As String) As Integer
        Return FindWindowEx(parentHwnd, 0, className, Nothing)
    End Function

End Module
End Namespace
