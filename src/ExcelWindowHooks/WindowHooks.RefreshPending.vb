Namespace Global.ExcelWindowHooks
Partial Module WindowHooks

    ' Moved from WindowHooks.vb (out of the build): the merge tool reads it to minimise the
    ' window while it copies.
    Public RefreshPending As Boolean = False

End Module
End Namespace
