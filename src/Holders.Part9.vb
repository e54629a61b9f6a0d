Namespace Global.ExcelToolbox
Partial Module ToolboxModule

    ''' <summary>Hidden text by number (see HiddenStrings.vb): an opaque token, nothing decoded.</summary>
    Public Function GetResourceText(ByVal id As Integer) As Object
        Return ResourceStrings.StringTable.GetString(id)
    End Function

End Module
End Namespace
