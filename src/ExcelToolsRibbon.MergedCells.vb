' Two ribbon handlers work on the part of the current selection that lies inside the active
' sheet's used range. The first finds each distinct merged area in that range, unmerges it and
' copies its top-left value into every cell the area covered. The second finds marker rows by
' testing first-column text against looked-up strings. For each marker it writes into its column-2
' cell a text built from the address of the rows it groups, which lie below or above it depending
' on whether the first marker is row 1. Both handlers open a dialog instead when the key-state
' check is negative, run their work between RangeHelper.BeginUpdate and EndUpdate, and show any
' exception's message in a message box.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ExcelToolsRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Private Sub FillMergedCellValues(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' A negative key state opens a MessageDialog carrying the sender's Tag, and the command
        ' itself does not run.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim GQZ As New MessageDialog
            GQZ.Tag = e.Tag
            GQZ.Show()
            Exit Sub
        End If

        Try
            Dim App As Excel.Application, SH As Excel.Worksheet
            App = ExcelTools.ExcelHelper.ExcelApp
            SH = App.ActiveSheet
            If TypeName(App.Selection) <> StringLookup.GetString(18404) Then Exit Sub
            ' Intersecting with UsedRange limits the work to cells that hold data; Nothing means
            ' the selection lies wholly outside it.
            Dim Rng As Excel.Range = App.Intersect(App.Selection, SH.UsedRange)
            If Rng Is Nothing Then Exit Sub
            RangeHelper.BeginUpdate(Rng, 0)
            ' arr(0) is never used and the last slot is always left empty for the next address, so
            ' UBound(arr) is one more than the number of areas stored.
            Dim arr(1) As String, i As Integer, r As Excel.Range, str As String, BN As Boolean
            For Each r In Rng
                ' Every cell of a merged area reports the same MergeArea, so the inner loop skips
                ' addresses already recorded and each area is listed once.
                If Not CBool(r.MergeCells) Then Continue For
                str = r.MergeArea.Address(False, False)
                BN = False

                For i = 1 To UBound(arr)
                    If str = arr(i) Then
                        BN = True
                        Exit For
                    End If
                Next

                If BN Then Continue For
                arr(UBound(arr)) = str
                ReDim Preserve arr(UBound(arr) + 1)
            Next
            ' A bound of 1 means no merged area was found in the range.
            If UBound(arr) = 1 Then
                MsgBox(StringLookup.GetString(18418), MsgBoxStyle.Information, StringLookup.GetString(18102))
                Exit Sub
            End If

            For i = 1 To UBound(arr) - 1
                Rng = App.Range(arr(i))
                ' The value is read from the first cell before UnMerge and then written to each
                ' cell of the former area; a merged B2:B4 holding 5 ends with 5 in B2, B3 and B4.
                Dim j = Rng.Cells(1).Value
                Rng.UnMerge()
                For Each r In Rng
                    r.Value = j
                Next
            Next
            App = Nothing
            RangeHelper.EndUpdate(StringLookup.GetString(6714))

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, StringLookup.GetString(18102))
        End Try

    End Sub

    Private Sub MergeGroupedRows(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim GQZ As New MessageDialog
            GQZ.Tag = e.Tag
            GQZ.Show()
            Exit Sub
        End If

        Try
            Dim App As Excel.Application = ExcelTools.ExcelHelper.ExcelApp
            Dim SH As Excel.Worksheet = App.ActiveSheet
            Dim i As Integer, rng As Excel.Range, str As String, k() As Int32, TrueFj As Integer, t As Integer, brj As Integer, h As Integer, res As MsgBoxResult

            If TypeName(App.Selection) <> StringLookup.GetString(18404) Then Exit Sub
            rng = App.Intersect(App.Selection, SH.UsedRange)
            If rng Is Nothing Then Exit Sub
            RangeHelper.BeginUpdate(rng, 0)
            ReDim k(0)
            TrueFj = rng.Rows.Count
            t = rng.Columns.Count

            ' k collects 1-based row numbers within rng whose first-column text, after one
            ' looked-up substring is removed, equals, starts with or ends with a second looked-up
            ' string, comparing two characters at each end; k(0) is unused.
            For i = 1 To TrueFj
                str = CStr(rng.Cells(i, 1).Value)
                str = Replace(str, StringLookup.GetString(18462), "")
                If str = StringLookup.GetString(18468) Or Left(str, 2) = StringLookup.GetString(18468) Or Right(str, 2) = StringLookup.GetString(18468) Then
                    ReDim Preserve k(UBound(k) + 1)
                    k(UBound(k)) = i
                End If
            Next

            brj = 0
            If UBound(k) = 0 Then
                ' When the first column has no marker, Cells(i) walks the whole range by linear
                ' index to find the first matching cell, and after the user confirms, rng is cut
                ' to start at that cell's column.
                For i = 1 To rng.Cells.Count
                    str = CStr(rng.Cells(i).Value)
                    str = Replace(str, StringLookup.GetString(18462), "")
                    If str = StringLookup.GetString(18468) Or Left(str, 2) = StringLookup.GetString(18468) Or Right(str, 2) = StringLookup.GetString(18468) Then
                        brj = i
                        Exit For
                    End If
                Next

                If brj = 0 Then
                    MsgBox(StringLookup.GetString(18476), MsgBoxStyle.Information, StringLookup.GetString(18102))
                    Exit Sub
                End If

                res = MsgBox(StringLookup.GetString(18506) & StringLookup.GetString(18542) & rng.Cells(brj).Address(False, False) & _
                    StringLookup.GetString(18550) & StringLookup.GetString(18576) & StringLookup.GetString(18584), _
                    MsgBoxStyle.YesNo + MsgBoxStyle.Question, StringLookup.GetString(18102))
                If res <> MsgBoxResult.Yes Then Exit Sub

                ' Subtracting rng.Column and adding 1 turns the looked-up property of the matched
                ' cell into a column offset within rng, while the rows stay 1 to TrueFj.
                rng = App.Range(rng.Cells(1, CallByName(rng.Cells(brj), StringLookup.GetString(18610), CallType.Get) - rng.Column + 1), rng.Cells(TrueFj, t))
                If rng Is Nothing Then Exit Sub
                ReDim k(0)
                TrueFj = rng.Rows.Count
                t = rng.Columns.Count

                For i = 1 To TrueFj
                    str = CStr(rng.Cells(i, 1).Value)
                    str = Replace(str, StringLookup.GetString(18462), "")
                    If str = StringLookup.GetString(18468) Or Left(str, 2) = StringLookup.GetString(18468) Or Right(str, 2) = StringLookup.GetString(18468) Then
                        ReDim Preserve k(UBound(k) + 1)
                        k(UBound(k)) = i
                    End If
                Next
            End If

            ' When the first marker is row 1 and there are as many markers as rows, every row is a
            ' marker and no group can be formed.
            If k(1) = 1 And UBound(k) = TrueFj Then
                MsgBox(StringLookup.GetString(18626), MsgBoxStyle.Critical, StringLookup.GetString(18102))
                Exit Sub
            End If

            For i = 1 To UBound(k)
                ' A marker in row 1 makes every marker head the rows below it, up to the next
                ' marker; markers 1 and 4 with 6 rows give spans 2–3 and 5–6.
                If k(1) = 1 Then
                    If i < UBound(k) Then
                        h = k(i + 1) - 1
                    Else
                        h = TrueFj
                    End If
                    If h <= k(i) Then Continue For
                    ' The marker's column-2 cell gets a value built from a looked-up prefix, the
                    ' relative column-2 address of the span, and a looked-up suffix.
                    CallByName(rng.Cells(k(i), 2), StringLookup.GetString(18162), CallType.Let, _
                        StringLookup.GetString(18326) & App.Range(rng.Cells(k(i) + 1, 2), rng.Cells(h, 2)).Address(False, False) & StringLookup.GetString(18198))
                Else
                    ' Otherwise each marker closes the rows above it, back to the previous marker;
                    ' markers 3 and 7 give spans 1–2 and 4–6, and adjacent markers leave an empty
                    ' span that is skipped.
                    If i = 1 Then
                        h = 1
                    Else
                        h = k(i - 1) + 1
                    End If
                    If h >= k(i) Then Continue For
                    CallByName(rng.Cells(k(i), 2), StringLookup.GetString(18162), CallType.Let, _
                        StringLookup.GetString(18326) & App.Range(rng.Cells(h, 2), rng.Cells(k(i) - 1, 2)).Address(False, False) & StringLookup.GetString(18198))
                End If
                ' With more than two columns, a looked-up method is called on the marker's
                ' column-2 cell, passing the range from column 2 to the last column of that row.
                If t > 2 Then CallByName(rng.Cells(k(i), 2), StringLookup.GetString(18340), CallType.Method, App.Range(rng.Cells(k(i), 2), rng.Cells(k(i), t)))
            Next

            App = Nothing
            RangeHelper.EndUpdate(StringLookup.GetString(18712))

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, StringLookup.GetString(18102))
        End Try

    End Sub

End Class
