Imports EXCEL必备工具箱

Namespace Global.ExcelToolbox
Partial Module ToolboxModule

    ' Helpers the forms of part 9 (issue 13) call unqualified and no file declared.

    ''' <summary>Empties a list of names kept between runs of a job.</summary>
    Friend Sub ClearStringList(ByVal list As List(Of String))
        list.Clear()
    End Sub
End Module
End Namespace
