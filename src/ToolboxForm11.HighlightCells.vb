' Builds group totals in a selected block of worksheet rows. A row counts as a marker when its
' first cell carries a marker text. Each marker row gets a value written around the address of its
' group's column-2 cells, and one optional grand row gets a value joining the marker cells. If the
' first column has no markers, the block can be shifted right to the column where a marker was
' first found, once the user agrees. Before writing, the block is backed up for undo; on success
' the form closes.
Partial Public Class ToolboxForm11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works only on the intersection of the selection with the sheet's used range, so nothing
    ''' outside that area is read or written.
    ''' </summary>
    Private Sub HighlightCells(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim rng As Microsoft.Office.Interop.Excel.Range
        Dim mi As Integer, tcol As Integer, n As Integer, trow As Integer, dr As Integer, hj As Integer, drow As Integer
        Dim mc As String, ms As Microsoft.Office.Interop.Excel.Worksheet, dc As String, xy As Boolean
        Dim m() As Integer
        Try
            Dim app As Microsoft.Office.Interop.Excel.Application = ExcelTools.ExcelHelper.ExcelApp
            ms = app.ActiveSheet
            ' Any selection whose type name differs from the expected resource text ends the
            ' handler silently.
            If TypeName(app.Selection) <> ResourceLoader.StringResources.GetString(3388) Then Exit Sub
            rng = app.Intersect(app.Selection, ms.UsedRange) '将选择区域与已用区域求交集
            If rng Is Nothing Then Exit Sub
            hj = 0
            dc = ""
            ' The array m is 1-based: slot 0 is an unused placeholder, so UBound(m) equals the
            ' number of marker rows found, and 0 means none.
            ReDim m(0)
            drow = GetRangeCount(rng.Rows)
            tcol = rng.Columns.Count
            For n = 1 To drow
                ' Each first-column cell is read through a resource-named property and has a
                ' resource text removed. It counts as a marker when the result equals the marker
                ' or begins or ends with it in two characters.
                mc = CStr(CallByName(rng.Cells(n, 1), ResourceLoader.StringResources.GetString(38136), CallType.Get))
                mc = Replace(mc, ResourceLoader.StringResources.GetString(10226), "")
                If mc = ResourceLoader.StringResources.GetString(10616) Or Strings.Left(mc, 2) = ResourceLoader.StringResources.GetString(10616) Or Strings.Right(mc, 2) = CStr(LookupText(10616)) Then
                    ReDim Preserve m(UBound(m) + 1)
                    m(UBound(m)) = n
                End If
                ' hj keeps the last row whose text begins or ends with either of two other
                ' markers; later matches overwrite earlier ones, and 0 means no such row.
                If Strings.Left(mc, 2) = CStr(LookupText(9198)) OrElse Strings.Right(mc, 2) = ResourceLoader.StringResources.GetString(9198) OrElse Strings.Left(mc, 2) = CStr(LookupText(10608)) OrElse Strings.Right(mc, 2) = CStr(LookupText(10608)) Then
                    hj = n
                End If
            Next n
            mi = 0
            If UBound(m) = 0 Then
                ' Every cell is scanned by linear index, row by row, and the first marker cell
                ' found is kept in mi.
                For n = 1 To rng.Cells.Count
                    mc = CStr(CallByName(rng.Cells(n), ResourceLoader.StringResources.GetString(38136), CallType.Get))
                    mc = Replace(mc, ResourceLoader.StringResources.GetString(10226), "")
                    If mc = CStr(LookupText(10616)) Or Strings.Left(mc, 2) = CStr(LookupText(10616)) Or Strings.Right(mc, 2) = CStr(LookupText(10616)) Then
                        mi = n
                        Exit For
                    End If
                Next n
                If mi = 0 Then
                    MsgBox(ResourceLoader.StringResources.GetString(110326), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    Exit Sub
                End If
                ' Any answer other than Yes ends the handler with nothing changed.
                dr = MsgBox(ResourceLoader.StringResources.GetString(110356) & (ResourceLoader.StringResources.GetString(110392) + CallByName(rng.Cells(mi), ResourceLoader.StringResources.GetString(45394), CallType.Get, False, False) + LookupText(110400) + LookupText(10494) + LookupText(110426)), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, ResourceLoader.StringResources.GetString(3290))
                If dr <> MsgBoxResult.Yes Then Exit Sub
                ' Rebuilds the block so it starts at the found cell's column. For a block starting
                ' at column 3 with the marker at column 5, 5 - 3 + 1 = 3 makes the third column
                ' the new first column; the bottom-right cell stays.
                rng = app.Range(rng.Cells(1, CallByName(rng.Cells(mi), ResourceLoader.StringResources.GetString(13948), CallType.Get) - CallByName(rng.Cells(1), ResourceLoader.StringResources.GetString(13948), CallType.Get) + 1), rng.Cells(drow, tcol))
                If rng Is Nothing Then Exit Sub
                ReDim m(0)
                drow = rng.Rows.Count
                tcol = GetRangeCount(rng.Columns)
                ' The first-column scan repeats on the shifted block; hj is not reset, so an
                ' earlier match stays unless a new one overwrites it.
                For n = 1 To drow
                    mc = CStr(CallByName(rng.Cells(n, 1), CStr(LookupText(38136)), CallType.Get))
                    mc = Replace(mc, ResourceLoader.StringResources.GetString(10226), "")
                    If mc = CStr(LookupText(10616)) Or Strings.Left(mc, 2) = CStr(LookupText(10616)) Or Strings.Right(mc, 2) = ResourceLoader.StringResources.GetString(10616) Then
                        ReDim Preserve m(UBound(m) + 1)
                        m(UBound(m)) = n
                    End If
                    If Strings.Left(mc, 2) = ResourceLoader.StringResources.GetString(9198) OrElse Strings.Right(mc, 2) = ResourceLoader.StringResources.GetString(9198) OrElse Strings.Left(mc, 2) = CStr(LookupText(10608)) OrElse Strings.Right(mc, 2) = ResourceLoader.StringResources.GetString(10608) Then
                        hj = n
                    End If
                Next n
            End If
            ' Marker rows rise strictly, so a first marker at row 1 with as many markers as rows
            ' means every row is a marker.
            If m(1) = 1 And UBound(m) = drow Then
                MsgBox(LookupText(110452), MsgBoxStyle.Critical, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If
            ' The checkbox is read once and decides whether each written row is colored.
            xy = CheckBox2.Checked
            ' Backs up the whole block before the first write; every cell changed below lies
            ' inside it.
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(rng, 0)
            For n = 1 To UBound(m)
                ' A marker on row 1 means markers head their groups; otherwise they close them.
                If m(1) = 1 Then
                    If n >= UBound(m) Then
                        trow = drow
                    Else
                        ' For heading markers at rows 1, 4 and 8 of 10 rows, the groups are rows
                        ' 2-3, 5-7 and 9-10.
                        trow = m(n + 1) - 1
                    End If
                    ' Keeps a group from reaching the grand row: with hj = 10, the last group ends
                    ' at row 9.
                    If hj > 0 AndAlso trow >= hj Then trow = hj - 1
                    CallByName(rng.Cells(m(n), 2), ResourceLoader.StringResources.GetString(48800), CallType.Let, CStr(LookupText(110312)) & app.Range(rng.Cells(m(n) + 1, 2), rng.Cells(trow, 2)).Address(False, False, Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & CStr(LookupText(17132)))
                    If tcol > 2 Then
                        CallByName(rng.Cells(m(n), 2), ResourceLoader.StringResources.GetString(110538), CallType.Method, app.Range(rng.Cells(m(n), 2), rng.Cells(m(n), tcol)))
                    End If
                    '将小计行颜色设置为浅黄色
                    If xy Then
                        app.Range(rng.Cells(m(n), 2), rng.Cells(m(n), tcol)).Interior.ColorIndex = 19
                    End If
                Else
                    If n = 1 Then
                        trow = 1
                    Else
                        ' For closing markers at rows 4 and 8, the groups are rows 1-3 and 5-7.
                        trow = m(n - 1) + 1
                    End If
                    CallByName(rng.Cells(m(n), 2), CStr(LookupText(48800)), CallType.Let, ResourceLoader.StringResources.GetString(110312) & app.Range(rng.Cells(trow, 2), rng.Cells(m(n) - 1, 2)).Address(False, False, Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ResourceLoader.StringResources.GetString(17132))
                    If tcol > 2 Then
                        CallByName(rng.Cells(m(n), 2), CStr(LookupText(110538)), CallType.Method, app.Range(rng.Cells(m(n), 2), rng.Cells(m(n), tcol)))
                    End If
                    If xy Then
                        app.Range(rng.Cells(m(n), 2), rng.Cells(m(n), tcol)).Interior.ColorIndex = 19
                    End If
                End If
                If hj > 0 Then
                    ' Collects a property of each marker row's column-2 cell plus a separator, to
                    ' be joined into the grand row.
                    dc = dc & CallByName(rng.Cells(m(n), 2), ResourceLoader.StringResources.GetString(110558), CallType.Get, False, False) & ResourceLoader.StringResources.GetString(12516)
                End If
            Next n
            If dc <> "" Then
                ' Strips one trailing character before wrapping the list in the same prefix and
                ' suffix as the group rows.
                dc = Strings.Left(dc, Len(dc) - 1)
                CallByName(rng.Cells(hj, 2), CStr(LookupText(48800)), CallType.Let, ResourceLoader.StringResources.GetString(110312) & dc & ResourceLoader.StringResources.GetString(17132))
                If tcol > 2 Then
                    CallByName(rng.Cells(hj, 2), ResourceLoader.StringResources.GetString(110538), CallType.Method, app.Range(rng.Cells(hj, 2), rng.Cells(hj, tcol)))
                End If
                If xy Then
                    app.Range(rng.Cells(hj, 2), rng.Cells(hj, tcol)).Interior.ColorIndex = 19
                End If
            End If
            ' The form closes only on this success path; an exception caught below leaves it open
            ' with the message shown.
            app = Nothing
            ShowMessage(LookupText(110576))
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
        End Try
    End Sub
End Class
