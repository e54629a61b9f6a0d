Namespace Global.ExcelTools
Partial Module ExcelHelper

    ''' <summary>What a tool is about to change, kept before it changes it, and the name of the
    ''' change once done: the record an undo goes back to.</summary>
    Public NotInheritable Class DebugLogSink
        Public Shared ReadOnly Property Backups As New List(Of Object)
        Public Shared Property LastAction As String = ""

        ''' <summary>Keeps the range's formulas (mode 0) before a tool writes over it.</summary>
        Public Shared Sub RecordRange(ByVal target As Excel.Range, ByVal mode As Integer)
            Backups.Add(New Object() {target, target.Formula, mode})
        End Sub

        ''' <summary>Keeps each sheet's used range of the workbook (mode 1) before a tool changes
        ''' it all.</summary>
        Public Shared Sub RecordWorkbook(ByVal book As Excel.Workbook, ByVal mode As Integer)
            For Each sheet As Excel.Worksheet In book.Worksheets
                Backups.Add(New Object() {sheet.UsedRange, sheet.UsedRange.Formula, mode})
            Next
        End Sub

        ''' <summary>Names the change the kept backups belong to.</summary>
        Public Shared Sub RecordAction(ByVal action As String)
            LastAction = action
        End Sub
    End Class

End Module
End Namespace
