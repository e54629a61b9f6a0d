Imports EXCEL必备工具箱

Namespace Global.ExcelToolbox
Partial Module ToolboxModule

    ' Helpers the forms of part 2 call unqualified and no file declared.

    ''' <summary>How many workbooks the collection holds.</summary>
    Friend Function GetWorkbooksCount(ByVal books As Excel.Workbooks) As Integer
        Return books.Count
    End Function

    ''' <summary>The value a setting reads as when it was never saved.</summary>
    Friend Function GetMissingArgument() As Object
        Return ""
    End Function

    ''' <summary>A saved setting read as a number (0 when unset).</summary>
    Friend Function ReadStoredNumber(ByVal key As String) As Double
        Return Val(ExcelTools.ExcelHelper.GetLocalizedText(key))
    End Function

End Module
End Namespace
