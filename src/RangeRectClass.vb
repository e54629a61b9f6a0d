Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Public Class RangeRectClass
    ''' <summary>
    ''' Bounds of one rectangular area in worksheet row and column numbers, with both corners
    ''' inclusive.
    ''' </summary>
    Structure RangeRect
        Dim TopLeftRow As Integer
        Dim TopLeftCol As Integer
        Dim BottomRightRow As Integer
        Dim BottomRightCol As Integer
    End Structure
    Public Shared Function RangeToRangeRects(ByRef R As Range) As List(Of RangeRect)
        Dim RList As New List(Of RangeRect)
        ' One value is reused for every area, which works because a structure is copied when it is
        ' added to the list.
        Dim RR As New RangeRect
        Try
            If R Is Nothing Then
                Return RList
            End If
            ' A multi-area selection yields one rectangle per area, in the order of Areas.
            For Each RArea As Range In R.Areas
                RR.TopLeftRow = RArea.Cells(1).Row
                RR.TopLeftCol = RArea.Cells(1).Column
                RR.BottomRightRow = RArea.Rows(RArea.Rows.Count).Row
                RR.BottomRightCol = RArea.Columns(RArea.Columns.Count).Column
                RList.Add(RR)
            Next
        Catch ex As Exception
            ' After an error the list holds only the areas read so far.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
        Return RList
    End Function
    Public Shared Function IsCellinRangeRects(ByRef RngRecList As List(Of RangeRect), ByRef CellRow As Integer, ByRef CellCol As Integer) As Boolean
        Dim IsCellinRects As Boolean = False
        Try
            For Each RngRect In RngRecList
                ' Bounds are inclusive: for rows 2–5 and columns 1–3, cell (5,3) matches but (6,3)
                ' is skipped.
                If CellRow < RngRect.TopLeftRow Then
                    Continue For
                End If
                If CellRow > RngRect.BottomRightRow Then
                    Continue For
                End If
                If CellCol < RngRect.TopLeftCol Then
                    Continue For
                End If
                If CellCol > RngRect.BottomRightCol Then
                    Continue For
                End If
                Return True
            Next
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
        ' Reached only when no rectangle contains the cell, including for an empty list.
        Return IsCellinRects
    End Function
End Class
