' Applies the regular expression typed into ZZ_Regstr to every cell where the selection overlaps
' the active sheet's used range. There are three modes: extract the matches, replace them, or
' recolour the matching characters in place. Extract and replace output either overwrites the
' source cell or goes to the column on its right. Extracted matches can also be spread across one
' column per match. The used range is backed up through UndoRecord before anything is written, and
' the operation is recorded at the end. Screen updating is switched off for the loop and restored
' on both the success and the error path.
Imports System.Text.RegularExpressions
Imports Microsoft.Office.Interop

Partial Public Class ExcelToolboxForm17
    Inherits Form

    Private Sub HighlightMatches(sender As Object, e As EventArgs)
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then MsgBox("请打开一文档再操作！", MsgBoxStyle.Information, "") : Exit Sub
            If TypeName(ExcelTools.ExcelHelper.ExcelApp.Selection) <> "" Then Exit Sub
            Dim ws As Excel.Worksheet = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
            ' Intersect returns Nothing when the selection and the used range do not overlap,
            ' which the next check reports.
            Dim rg As Excel.Range = ExcelTools.ExcelHelper.ExcelApp.Intersect(ExcelTools.ExcelHelper.ExcelApp.Selection, ws.UsedRange)

            If rg Is Nothing Then
                MsgBox("请选择范围再操作！", MsgBoxStyle.Information, "")
                Exit Sub
            End If
            If ws.ProtectContents Then
                MsgBox("", MsgBoxStyle.Information, "")
                Exit Sub
            End If
            Dim reg As String = Me.ZZ_Regstr.Text
            If reg = "" Then
                MsgBox("", MsgBoxStyle.Information, "")
                Me.ZZ_Regstr.Focus()
                Exit Sub
            End If
            Dim options As RegexOptions = RegexOptions.None
            If Me.ignoreCaseCheckBox.Checked Then options = options Or RegexOptions.IgnoreCase
            If Me.multiLineCheckBox.Checked Then options = options Or RegexOptions.Multiline
            ' An invalid pattern throws here and goes straight to the Catch. At that point nothing
            ' has been backed up and screen updating has not yet been turned off.
            Dim regex As Regex = New Regex(reg, options)

            ' Mode 1 extracts, 2 replaces and 3 colours. When several boxes are checked the later
            ' test wins. With none checked the mode stays 0, so cells are tested but nothing is
            ' written.
            Dim NewCols As Integer = 0
            If Me.ZZ_HQ.Checked Then NewCols = 1
            If Me.ZZ_QC.Checked Then NewCols = 2
            If Me.HsRadioButton.Checked Then NewCols = 3

            ' Holds the last colour chosen. A YsCombo index outside 0 to 7, including -1 for no
            ' selection, keeps the previous value, which starts at 3.
            Dim colorIndex As Integer = 3
            Dim rgLN As Excel.Range = Nothing
            Dim rgYZ As Excel.Range = Nothing
            Dim coll_kw As New Generic.List(Of String)
            ' When checked, extract mode keeps each match separately in coll_kw for spreading.
            ' Otherwise the matches are joined with sepStr after each one, so "a" and "b" with
            ' separator "," give "a,b,".
            Dim blAddnew As Boolean = Me.YccfCheckBox.Checked
            Dim kw As Object = Nothing
            Dim replaceV As String = ""
            Dim result As String = ""
            Dim sepStr As String = ""
            If Me.FgfCheckBox.Checked Then sepStr = Me.FgfCombo.Text
            sepStr = Replace(sepStr, "", "")
            sepStr = Replace(sepStr, "", "")

            ' The backup is taken once, before the loop makes its first write.
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(ws.UsedRange, 0)
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False

            Dim x, y As Integer
            For Each myR As Excel.Range In rg
                If rgLN IsNot Nothing Then
                    ' rgLN collects the cells already written to the right of a source cell, so
                    ' output that lands inside the selection is not run through the regex again.
                    If ExcelTools.ExcelHelper.ExcelApp.Intersect(myR, rgLN) IsNot Nothing Then Continue For
                End If
                ' Formula cells are filtered on their first character, using the same test that
                ' colour mode applies unconditionally.
                If Me.ZZ_cHLGS.Checked Then
                    If Mid(CStr(myR.Formula), 1, 1) = "" Then Continue For
                End If
                If NewCols = 3 Then
                    If Mid(CStr(myR.Formula), 1, 1) = "" Then Continue For
                End If
                If Not IsNothing(myR.Value) And TypeName(myR.Value) <> "" Then
                    replaceV = CStr(myR.Value)
                    result = ""
                    ' coll_kw is cleared for every cell. A cell with no match therefore reaches
                    ' the spread code with an empty list and has its output cell cleared only.
                    coll_kw.Clear()
                    If replaceV = "" Then Continue For

                    ' With no match, a cell changed in place is left as it is; in the next column
                    ' extract mode clears the output cell and replace mode writes the text unchanged.
                    If regex.IsMatch(replaceV) Then
                        Select Case NewCols
                            Case 1
                                coll_kw.Clear()
                                For Each mt As Match In regex.Matches(replaceV)
                                    If blAddnew Then
                                        coll_kw.Add(mt.Value)
                                    Else
                                        result = result & mt.Value & sepStr
                                    End If
                                Next
                            Case 2
                                ' Every match is replaced with the fixed replacement string, and
                                ' cells without a match keep their text.
                                result = regex.Replace(replaceV, "")
                            Case 3
                                Select Case Me.YsCombo.SelectedIndex
                                    Case 0
                                        colorIndex = 3
                                    Case 1
                                        colorIndex = 5
                                    Case 2
                                        colorIndex = 4
                                    Case 3
                                        colorIndex = 6
                                    Case 4
                                        colorIndex = 7
                                    Case 5
                                        colorIndex = 8
                                    Case 6
                                        colorIndex = 9
                                    Case 7
                                        colorIndex = 19
                                End Select
                                For Each hit As Match In regex.Matches(replaceV)
                                    ' Match.Index is zero-based while Characters is one-based. A
                                    ' match at index 2 with length 3 therefore recolours
                                    ' characters 3 to 5 without touching the rest of the cell.
                                    myR.Characters(hit.Index + 1, hit.Length).Font.ColorIndex = colorIndex
                                Next
                        End Select
                        ' Results that IsDate accepts get the fixed prefix before they are
                        ' written.
                        If result <> "" Then
                            If IsDate(result) Then result = "" & result
                        End If
                        If result <> "" Then
                            If IsNumeric(result) Then
                                ' AndAlso binds tighter than OrElse. The prefix is added either
                                ' when the numeric text is longer than 11 characters and lacks the
                                ' fixed substring, or when it starts with the fixed character.
                                ' "123456789012" has 12 characters, so it takes the first branch.
                                If Len(result) > 11 AndAlso Not result.Contains("") OrElse Mid(result, 1, 1) = "" Then
                                    result = "" & result
                                End If
                            End If
                        End If
                    Else
                        If Me.ZZ_FG.Checked Then Continue For
                        If NewCols = 2 Then result = replaceV
                    End If

                    If NewCols = 1 OrElse NewCols = 2 Then
                        If Me.ZZ_FG.Checked Then
                            ' In spread mode match x goes to Offset(0, x), starting with the cell
                            ' itself and overwriting the cells to its right, which go into rgLN.
                            If NewCols = 1 AndAlso blAddnew Then
                                ' The source cell is cleared first and then receives the first
                                ' match at offset 0. In this in-place branch coll_kw is never
                                ' empty, because unmatched cells were skipped above.
                                myR.Value = Nothing
                                If coll_kw.Count > 0 Then
                                    For x = 0 To coll_kw.Count - 1
                                        kw = coll_kw(x)
                                        ' This is the same prefix rule as for result, applied to
                                        ' each match on its own.
                                        If TypeName(kw) = "" AndAlso IsNumeric(kw) AndAlso (Len(CStr(kw)) > 11 AndAlso kw.Contains("") = False OrElse Mid(CStr(kw), 1, 1) = "") Then
                                            kw = "" & kw
                                        End If
                                        myR.Offset(0, x).Value = kw
                                        ' Only cells from offset 1 onward join rgLN. The source
                                        ' cell itself has already been visited by the loop.
                                        If x > 0 Then rgLN = If(rgLN Is Nothing, myR.Offset(0, x), ExcelTools.ExcelHelper.ExcelApp.Union(rgLN, myR.Offset(0, x)))
                                    Next
                                End If
                            Else
                                ' In replace mode, and in extract mode without spreading, the
                                ' cell's own value is overwritten.
                                myR.Value = result
                            End If
                        Else
                            ' Output goes one column to the right; this output cell and any further
                            ' columns filled by the spread are added to rgLN.
                            rgYZ = myR.Offset(0, 1)
                            If rgLN Is Nothing Then
                                rgLN = rgYZ
                            Else
                                ' Union keeps every output cell in rgLN. When a later selected
                                ' cell lies in an earlier output column, the loop then skips it.
                                rgLN = ExcelTools.ExcelHelper.ExcelApp.Union(rgLN, rgYZ)
                            End If
                            If NewCols = 1 AndAlso blAddnew Then
                                ' The output cell is cleared first. With an empty coll_kw it stays
                                ' blank, and otherwise matches fill it and the columns to its
                                ' right.
                                rgYZ.Value = Nothing
                                If coll_kw.Count > 0 Then
                                    For y = 0 To coll_kw.Count - 1
                                        kw = coll_kw(y)
                                        If TypeName(kw) = "" AndAlso IsNumeric(kw) AndAlso (Len(CStr(kw)) > 11 AndAlso kw.Contains("") = False OrElse Mid(CStr(kw), 1, 1) = "") Then
                                            kw = "" & kw
                                        End If
                                        rgYZ.Offset(0, y).Value = kw
                                        ' Columns beyond the first output column are added to rgLN
                                        ' as they are filled.
                                        If y > 0 Then rgLN = ExcelTools.ExcelHelper.ExcelApp.Union(rgLN, rgYZ.Offset(0, y))
                                    Next
                                End If
                            Else
                                rgYZ.Value = result
                            End If
                        End If
                    End If
                End If
            Next

            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ' The operation is recorded only on the success path.
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation("")
        Catch ex As Exception
            ' Screen updating is restored here as well, because an exception inside the loop would
            ' otherwise leave Excel with updating switched off.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ExcelTools.ExcelHelper.MsgErr()
        End Try

    End Sub

End Class
