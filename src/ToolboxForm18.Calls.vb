''' <summary>Helpers ToolboxForm18's job calls under names no file declared, written from their
''' callers: the protection check, the address check (as ToolboxForm10's IsValidRange), the name
''' column read into a list, and the export of one filled page.</summary>
Partial Public Class ToolboxForm18

    Private Shared Function CanFormatCells(ByVal protection As Excel.Protection) As Boolean
        Return protection.AllowFormattingCells
    End Function

    Private Shared Function IsValidRangeAddress(ByVal address As String) As Boolean
        Try
            Dim checkedRange As Excel.Range = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet).Range(address)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Shared Sub 单元格区域的值转换成字符型List(ByVal cells As Excel.Range, ByVal names As List(Of String))
        For Each cell As Excel.Range In cells
            names.Add(CStr(cell.Value))
        Next
    End Sub

    ''' <summary>Prints the page on the printer chosen in cPrint, or, with a folder (the PDF
    ''' button), saves it there as a PDF (format 0) named by its number and name. False stops the run.</summary>
    Private Function ExportSheet(ByVal sheet As Excel.Worksheet, ByVal fileName As String, ByVal folder As String, ByVal number As String) As Boolean
        Try
            Dim page As Object = sheet
            If folder = "" Then
                page.PrintOut(ActivePrinter:=cPrint.Text)
            Else
                page.ExportAsFixedFormat(0, folder & number & fileName)
            End If
            Return True
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
            Return False
        End Try
    End Function
End Class

''' <summary>Finds the cells marked with the lock colour.</summary>
Friend Module LockedRangeFinder
    ''' <summary>The cells of the range whose fill is the given colour, or Nothing.</summary>
    Friend Function 找出锁定标志色的区域(ByVal color As Integer, ByVal cells As Excel.Range) As Excel.Range
        Dim found As Excel.Range = Nothing
        For Each cell As Excel.Range In cells
            If CInt(cell.Interior.Color) = color Then
                found = If(found Is Nothing, cell, ExcelTools.ExcelHelper.ExcelApp.Union(found, cell))
            End If
        Next
        Return found
    End Function
End Module
