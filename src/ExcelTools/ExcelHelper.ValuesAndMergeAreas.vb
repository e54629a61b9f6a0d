' Provides three Excel helpers: one turns raw cell values into display text, one formats a
' TimeSpan as text and one lists the merged areas in a range. Each helper reports failures through
' MsgErr instead of throwing. The merge-area search changes the application-wide FindFormat
' settings and leaves them set when it returns.
Imports EXCEL必备工具箱
Imports Microsoft.Office.Interop.Excel

Namespace Global.ExcelTools
Partial Module ExcelHelper

    ''' <summary>
    ''' Returns the value unchanged unless a rule matches. If its type name equals a resource
    ''' string, it is compared with seven fixed integer codes and replaced by that code's resource
    ''' text. Other codes pass through unchanged.
    ''' </summary>
    Public Function ConvertCellValue(ByVal value As Object, Optional ByVal bChar As Boolean = True) As Object
        ConvertCellValue = value
        Try
            If value IsNot Nothing Then
                If TypeName(value) = ResourceStrings.StringTable.GetString(40530) Then
                    Select Case value
                        Case -2146826288
                            ConvertCellValue = ResourceStrings.StringTable.GetString(583064)
                        Case -2146826281
                            ConvertCellValue = ResourceStrings.StringTable.GetString(360118)
                        Case -2146826273
                            ConvertCellValue = GetResourceString(39340)
                        Case -2146826265
                            ConvertCellValue = ResourceStrings.StringTable.GetString(360166)
                        Case -2146826259
                            ConvertCellValue = GetResourceString(39324)
                        Case -2146826252
                            ConvertCellValue = ResourceStrings.StringTable.GetString(360152)
                        Case -2146826246
                            ConvertCellValue = GetResourceString(31706)
                    End Select
                ElseIf bChar Then
                    ' Only when bChar is set: a value whose type name matches a resource string
                    ' and that also passes IsNumeric gets a resource-string prefix.
                    If TypeName(ConvertCellValue) = CStr(GetResourceString(11418)) Then
                        If IsNumeric(ConvertCellValue) Then
                            ConvertCellValue = GetResourceString(19512) & ConvertCellValue
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MsgErr()
        End Try
    End Function

    ''' <summary>
    ''' Seconds are always dropped. For 1 day 2 h 5 min the result is "1", "2" and "5", each
    ''' followed by its unit string. At 0 days and 0 hours, only the minutes part is produced.
    ''' </summary>
    Public Function FormatTimeSpan(ByRef ts As TimeSpan) As String
        FormatTimeSpan = ""
        Try
            If ts.Days > 0 Then
                FormatTimeSpan = ts.Days & ResourceStrings.StringTable.GetString(583546) & ts.Hours & ResourceStrings.StringTable.GetString(273634) & ts.Minutes & CStr(GetResourceString(15940))
            ElseIf ts.Hours > 0 Then
                FormatTimeSpan = ts.Hours & CStr(GetResourceString(273634)) & ts.Minutes & CStr(GetResourceString(15940))
            Else
                FormatTimeSpan = ts.Minutes & CStr(GetResourceString(15940))
            End If
        Catch ex As Exception
            MsgErr()
        End Try
    End Function

    Public Function GetMergeAreaAddresses(ByVal vRng As Range) As List(Of String)
        Dim s1 As String = ""
        Dim list As New List(Of String)
        Try
            ' A null range yields Nothing, while a failed search yields the list collected so far.
            If vRng Is Nothing Then
                Return Nothing
            End If
            Dim eSht As Worksheet = vRng.Parent
            ' A single cell is joined with the sheet's bottom-right cell so that Find searches a
            ' multi-cell range.
            If vRng.Rows.Count = 1 AndAlso vRng.Columns.Count = 1 Then
                vRng = ExcelApp.Union(vRng, eSht.Cells(eSht.Rows.Count, eSht.Columns.Count))
            End If
            ExcelApp.FindFormat.Clear()
            ' Find with an empty string plus SearchFormat matches merged cells only.
            ExcelApp.FindFormat.MergeCells = True
            Dim fRng As Range = vRng, fC As Range = fRng.Find("", SearchFormat:=True)
            If fC IsNot Nothing Then
                Dim firstAdr As String = fC.Address
                Do
                    s1 = fC.MergeArea.Address(False, False)
                    ' Several cells of one merged block can be found, so each relative address
                    ' such as "A1:B2" is kept once.
                    If Not list.Contains(s1) Then list.Add(s1)
                    ' Find wraps around the range, so the loop stops when the first address comes
                    ' back.
                    fC = fRng.Find("", fC, SearchFormat:=True)
                Loop While fC IsNot Nothing AndAlso fC.Address <> firstAdr
            End If
            fRng = Nothing
        Catch ex As Exception
            MsgErr()
        End Try
        Return list
    End Function
End Module
End Namespace
