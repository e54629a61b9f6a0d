Partial Public Class MergeToolForm

    ''' <summary>A workbook's name as the prefix of its copied sheets' names: without its extension.</summary>
    Private Shared Function NormalizeText(ByVal bookName As String) As String
        Return System.IO.Path.GetFileNameWithoutExtension(bookName)
    End Function

End Class
