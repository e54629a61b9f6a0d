' Stand-in for Excel's interop library, written for this project (the host program can't be had):
' the worksheet functions the add-in calls, worked out here as Excel defines them.
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel

    Partial Public Class WorksheetFunction

        ''' <summary>Each value of the arguments: a range gives its cells' values, an array its items.</summary>
        Private Shared Iterator Function Values(args As Object()) As IEnumerable(Of Object)
            For Each a In args
                If IsMissing(a) Then Continue For
                If TypeOf a Is Range Then
                    Dim r = CType(a, Range)
                    For Each p In r.FilledCells(False)
                        Yield r.Sheet.CellValue(p.R, p.C)
                    Next
                ElseIf TypeOf a Is Array AndAlso Not TypeOf a Is String Then
                    For Each item In CType(a, Array)
                        Yield item
                    Next
                Else
                    Yield a
                End If
            Next
        End Function

        Public Function Max(ParamArray args As Object()) As Double
            Dim numbers = Values(args).Where(Function(v) v IsNot Nothing AndAlso (IsNumeric(v) AndAlso Not TypeOf v Is String OrElse TypeOf v Is String AndAlso IsNumeric(v) AndAlso Not args.Any(Function(a) TypeOf a Is Range))).Select(Function(v) CDbl(v)).ToList()
            Return If(numbers.Count = 0, 0, numbers.Max())
        End Function

        Public Function CountA(ParamArray args As Object()) As Double
            Return Values(args).Count(Function(v) v IsNot Nothing)
        End Function

        ''' <summary>Rounds half away from zero to Arg2 digits (negative: left of the point).</summary>
        Public Function Round(Arg1 As Double, Arg2 As Double) As Double
            Dim scale = Math.Pow(10, Math.Truncate(Arg2))
            Return Math.Round(Arg1 * scale, MidpointRounding.AwayFromZero) / scale
        End Function

        Public Function RoundUp(Arg1 As Double, Arg2 As Double) As Double
            Dim scale = Math.Pow(10, Math.Truncate(Arg2))
            Dim scaled = Math.Round(Arg1 * scale, 9)
            Return If(scaled >= 0, Math.Ceiling(scaled), Math.Floor(scaled)) / scale
        End Function

        Public Function Ceiling(Arg1 As Double, Arg2 As Double) As Double
            If Arg2 = 0 Then Return 0
            If Arg1 > 0 AndAlso Arg2 < 0 Then Throw New COMException("Unable to get the Ceiling property of the WorksheetFunction class")
            Return Math.Ceiling(Math.Round(Arg1 / Arg2, 9)) * Arg2
        End Function

        Public Function Floor(Arg1 As Double, Arg2 As Double) As Double
            If Arg2 = 0 Then Throw New COMException("Unable to get the Floor property of the WorksheetFunction class")
            If Arg1 > 0 AndAlso Arg2 < 0 Then Throw New COMException("Unable to get the Floor property of the WorksheetFunction class")
            Return Math.Floor(Math.Round(Arg1 / Arg2, 9)) * Arg2
        End Function

        ''' <summary>Removes the characters 0 to 31, which are not printed.</summary>
        Public Function Clean(Arg1 As String) As String
            Return New String(If(Arg1, "").Where(Function(ch) AscW(ch) >= 32).ToArray())
        End Function

        ''' <summary>Rows become columns: a list becomes one column; a table (or a range) is turned over. 1-based.</summary>
        Public Function Transpose(Arg1 As Object) As Object
            Dim source = If(TypeOf Arg1 Is Range, CType(Arg1, Range).Value, Arg1)
            Dim arr = TryCast(source, Array)
            If arr Is Nothing Then Return source
            If arr.Rank = 1 Then
                Dim result = Array.CreateInstance(GetType(Object), {arr.Length, 1}, {1, 1})
                For i = 0 To arr.Length - 1
                    result.SetValue(arr.GetValue(arr.GetLowerBound(0) + i), i + 1, 1)
                Next
                Return result
            End If
            Dim rows = arr.GetLength(0), cols = arr.GetLength(1)
            If cols = 1 Then
                ' A single column comes back as a 1-D list.
                Dim list = Array.CreateInstance(GetType(Object), {rows}, {1})
                For i = 0 To rows - 1
                    list.SetValue(arr.GetValue(arr.GetLowerBound(0) + i, arr.GetLowerBound(1)), i + 1)
                Next
                Return list
            End If
            Dim turned = Array.CreateInstance(GetType(Object), {cols, rows}, {1, 1})
            For i = 0 To rows - 1
                For j = 0 To cols - 1
                    turned.SetValue(arr.GetValue(arr.GetLowerBound(0) + i, arr.GetLowerBound(1) + j), j + 1, i + 1)
                Next
            Next
            Return turned
        End Function
    End Class

End Namespace
