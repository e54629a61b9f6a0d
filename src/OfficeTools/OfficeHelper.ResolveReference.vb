Imports Microsoft.Office.Interop

Namespace Global.OfficeTools
    Partial Module OfficeHelper

        ''' <summary>The address of the range that the reference names on the workbook's active sheet; "" when it names none.</summary>
        Friend Function ResolveReference(ByVal book As Excel.Workbook, ByVal reference As String) As String
            Try
                Return CType(book.ActiveSheet, Excel.Worksheet).Range(reference).Address
            Catch ex As Exception
                Return ""
            End Try
        End Function

    End Module
End Namespace
