' The types of the helper modules' state fields (ToolboxModule, ExcelHelper). No file reads a
' member of them; they are the fields' types and no more.
Namespace Global
    Public Class RangeTooltipHolder
    End Class

    Public Class ToolSettings
    End Class

    Public Class ToolOptions
    End Class

    Public Class WorkbookSession
    End Class

    Public Class DataHolder
        Public SL As Object
    End Class

    Public Structure SheetRule
    End Structure
End Namespace
