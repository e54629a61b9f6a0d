' Splits each merged area on the active sheet that straddles a horizontal page break into an upper
' and a lower merged block, so that each block sits on one page. It first scans the used columns
' along the row above every break and records each crossing merge area's address with its break
' row. It then rebuilds each recorded area: it reads the edge borders, unmerges, re-merges the two
' halves, reapplies the borders and writes the old value into both halves.
Imports Microsoft.Office.Interop.Excel
Imports ExcelTools

Partial Public Class ToolboxForm6
    Inherits System.Windows.Forms.Form

    Private Sub SplitMergedCellsAtPageBreaks()
        Try
            Dim ws As Worksheet = CType(ExcelHelper.ExcelApp.ActiveSheet, Worksheet)
            Dim wsh As Worksheet = ws
            ' Nothing is changed when the sheet has no horizontal breaks or its contents are
            ' protected.
            If wsh.HPageBreaks.Count = 0 Then Exit Sub
            If ws.ProtectContents Then Exit Sub
            Dim icFirst As Integer = CInt(wsh.UsedRange.Cells(1).Column)
            ' This is the column of the last cell in the used range's first row, so the scan
            ' covers every used column.
            Dim irLast As Integer = CInt(wsh.UsedRange.Cells(1, wsh.UsedRange.Columns.Count).Column)
            ' Keyed by merge-area address, so an area met in several columns or at several breaks
            ' is stored once, with the first break row found.
            Dim dic As New Dictionary(Of String, Integer)
            Dim rFine As Range = Nothing
            Dim rng As Range = Nothing
            Dim c As String = ""
            Dim i As Integer = 0
            For Each pb As HPageBreak In wsh.HPageBreaks
                i = GetRangeRow(pb.Location)
                For k As Integer = icFirst To irLast
                    rFine = CType(wsh.Cells(i - 1, k), Range)
                    ' A merged cell in the row above the break is recorded only if its merge area
                    ' also covers the break row itself.
                    If CBool(rFine.MergeCells) Then
                        rng = rFine.MergeArea
                        c = rng.Address
                        If Not dic.Keys.Contains(c) Then
                            If ExcelHelper.ExcelApp.Intersect(rng, CType(wsh.Cells(i, k), Range)) IsNot Nothing Then
                                dic(c) = i
                            End If
                        End If
                    End If
                Next
            Next
            If GetKeyCount(dic.Keys) = 0 Then Exit Sub

            Dim sr As Integer = 0
            Dim v As Object = Nothing
            Dim rge As Range = Nothing
            Dim bsBottom As Integer = 0
            Dim bsTop As Integer = 0
            Dim bsLeft As Integer = 0
            Dim bsRight As Integer = 0
            Dim bwBottom As Integer = 0
            Dim bwTop As Integer = 0
            Dim bwLeft As Integer = 0
            Dim bwRight As Integer = 0
            Dim bd As Border = Nothing
            For Each rt As String In dic.Keys
                rFine = wsh.Range(rt)
                bd = rFine.Borders(XlBordersIndex.xlEdgeBottom)
                ' A mixed border reads as DBNull and is kept as 0, and a 0 later means the edge is
                ' left as it is.
                bsBottom = CInt(IIf(IsDBNull(bd.LineStyle), 0, bd.LineStyle))
                bwBottom = CInt(IIf(IsDBNull(bd.Weight), 0, bd.Weight))
                bd = rFine.Borders(XlBordersIndex.xlEdgeTop)
                bsTop = CInt(IIf(IsDBNull(bd.LineStyle), 0, bd.LineStyle))
                bwTop = CInt(IIf(IsDBNull(bd.Weight), 0, bd.Weight))
                bd = rFine.Borders(XlBordersIndex.xlEdgeLeft)
                bsLeft = CInt(IIf(IsDBNull(bd.LineStyle), 0, bd.LineStyle))
                bwLeft = CInt(IIf(IsDBNull(bd.Weight), 0, bd.Weight))
                bd = rFine.Borders(XlBordersIndex.xlEdgeRight)
                bsRight = CInt(IIf(IsDBNull(bd.LineStyle), 0, bd.LineStyle))
                bwRight = CInt(IIf(IsDBNull(bd.Weight), 0, bd.Weight))
                sr = dic(rt)
                v = rFine.Value
                ' The value is read before unmerging, because after the split only the top-left
                ' cell would still hold it.
                rFine.UnMerge()

                ' The upper block runs from the area's first cell down to the row before the
                ' break; for example, rows 5–12 with a break at row 10 give rows 5–9.
                rge = wsh.Range(rFine.Cells(1), wsh.Cells(sr - 1, CallByName(rFine.Cells(1, rFine.Columns.Count), DirectCast(GetResourceString(101254), String), CallType.Get)))
                rge.Merge()
                bd = rge.Borders(XlBordersIndex.xlEdgeTop)
                If bsTop <> 0 Then bd.LineStyle = bsTop
                If bwTop <> 0 Then bd.Weight = bwTop
                bd = rge.Borders(XlBordersIndex.xlEdgeBottom)
                If bsBottom <> 0 Then bd.LineStyle = bsBottom
                If bwBottom <> 0 Then bd.Weight = bwBottom
                ' The inside horizontal lines take the bottom edge's style, so the rows within the
                ' block get the same line as its bottom edge.
                bd = rge.Borders(XlBordersIndex.xlInsideHorizontal)
                If bsBottom <> 0 Then bd.LineStyle = bsBottom
                If bwBottom <> 0 Then bd.Weight = bwBottom
                bd = rge.Borders(XlBordersIndex.xlEdgeLeft)
                If bsLeft <> 0 Then bd.LineStyle = bsLeft
                If bwLeft <> 0 Then bd.Weight = bwLeft
                bd = rge.Borders(XlBordersIndex.xlEdgeRight)
                If bsRight <> 0 Then bd.LineStyle = bsRight
                If bwRight <> 0 Then bd.Weight = bwRight
                If v IsNot Nothing Then rge.Value = v

                ' The lower block runs from the break row to the area's bottom-right cell, rows
                ' 10–12 in that example, and no top border is set on it.
                rge = wsh.Range(wsh.Cells(sr, CallByName(rFine.Cells(1), DirectCast(GetResourceString(101254), String), CallType.Get)), rFine.Cells(rFine.Rows.Count, rFine.Columns.Count))
                rge.Merge()
                bd = rge.Borders(XlBordersIndex.xlEdgeBottom)
                If bsBottom <> 0 Then bd.LineStyle = bsBottom
                If bwBottom <> 0 Then bd.Weight = bwBottom
                bd = rge.Borders(XlBordersIndex.xlInsideHorizontal)
                If bsBottom <> 0 Then bd.LineStyle = bsBottom
                If bwBottom <> 0 Then bd.Weight = bwBottom
                bd = rge.Borders(XlBordersIndex.xlEdgeLeft)
                If bsLeft <> 0 Then bd.LineStyle = bsLeft
                If bwLeft <> 0 Then bd.Weight = bwLeft
                bd = rge.Borders(XlBordersIndex.xlEdgeRight)
                If bsRight <> 0 Then bd.LineStyle = bsRight
                If bwRight <> 0 Then bd.Weight = bwRight
                If v IsNot Nothing Then rge.Value = v
            Next
            wsh = Nothing
        Catch ex As Exception
            ' Any failure stops the loop, and areas already split before the failure stay split.
            ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
