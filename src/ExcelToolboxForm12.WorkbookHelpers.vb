' Shared helpers that cast untyped Object arguments to a string, workbook or Sheets collection
' before use, plus one startup call.
Partial Public Class ExcelToolboxForm12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DirectCast needs a String here; any other type throws InvalidCastException.
    ''' </summary>
    Friend Shared Function ResolveByName(ByVal a As Object) As Object
        Return ExcelTools.ExcelHelper.GetLastPathSegment(DirectCast(a, String))
    End Function

    Friend Shared Sub ActivateWorkbook(ByVal a As Object)
        DirectCast(a, Microsoft.Office.Interop.Excel._Workbook).Activate()
    End Sub

    ''' <summary>
    ''' Excel's Sheets collection counts chart sheets as well as worksheets.
    ''' </summary>
    Friend Shared Function GetSheetCount(ByVal a As Object) As Integer
        Return DirectCast(a, Microsoft.Office.Interop.Excel.Sheets).Count
    End Function

    Friend Shared Sub RunStartupActions()
        ResourceStrings.StringTable.Initialize()
    End Sub

End Class
