Namespace Global.WorkbookHelpers
    ''' <summary>The types of two AddInHelpers fields that no code reads or sets; they hold nothing.</summary>
    Public Class ConfigStore
    End Class

    Public Class PaneHost
    End Class
End Namespace
