Imports EXCEL必备工具箱

Namespace Global.ExcelToolbox
Partial Module ToolboxModule

    ' Helpers the forms of part 9 (issue 13) call unqualified and no file declared.

    ''' <summary>Empties a list of names kept between runs of a job.</summary>
    Friend Sub ClearStringList(ByVal list As List(Of String))
        list.Clear()
    End Sub

    ''' <summary>Hidden text by number (see HiddenStrings.vb): an opaque token, nothing decoded.</summary>
    Friend Function BoxValue(ByVal id As Integer) As Object
        Return HiddenText.Token.Of_(id)
    End Function

    ''' <summary>Hidden text by number, as BoxValue.</summary>
    Friend Function GetResourceObject(ByVal id As Integer) As Object
        Return HiddenText.Token.Of_(id)
    End Function

    ''' <summary>Hidden text by number, as BoxValue.</summary>
    Friend Function LookupResource(ByVal id As Integer) As Object
        Return HiddenText.Token.Of_(id)
    End Function

    ''' <summary>Hidden text by number, as BoxValue.</summary>
    Friend Function ConvertIndexToObject(ByVal id As Integer) As Object
        Return HiddenText.Token.Of_(id)
    End Function
End Module
End Namespace
