' Reorders the sheets of the active Excel workbook using one of four modes chosen on the form: a
' cell value read at the same address on every sheet, the sheet names themselves, a separated list
' of names from a selector, or sheet names read from a selected range. Each mode builds an ordered
' array of sheet names in aa. The final loops then pass each name with a 1-based position to
' PXaction, walking the array forward for ascending and backward for descending. Screen updating
' is off during the work and is turned back on at each later exit, including the error handler.
Imports Microsoft.Office.Interop
Partial Public Class ExcelToolboxForm15
    Inherits System.Windows.Forms.Form

    Sub SheetPX(ByVal Is升序 As Boolean)
        Try

            Dim x As Integer, m As Integer, b As Integer
            Dim d As Dictionary(Of String, String)
            Dim aa() As String
            Dim s判定 As String
            Dim ls As List(Of String)
            Dim FilterText As String
            Dim q As IEnumerable(Of KeyValuePair(Of String, String))
            Dim Rng As Excel.Range
            Dim v As Object

            Dim WB表号 As Excel.Workbook, Ws工作表 As Excel.Worksheet

            s判定 = Trim(Text1.Text)
            FilterText = ""

            With ExcelTools.ExcelHelper.ExcelApp

                ' These checks run before screen updating is turned off, so exiting here needs no
                ' restore.
                If .Workbooks.Count = 0 Then Exit Sub
                If .Sheets.Count <= 1 Then Exit Sub

                WB表号 = .ActiveWorkbook
                .ScreenUpdating = False
                d = New Dictionary(Of String, String)
                ' One slot per sheet, so the range mode can write aa(b - 1) for b from 1 to the
                ' sheet count.
                ReDim aa(.Sheets.Count - 1)

                If Option1.Checked Or Option2.Checked Then

                    If GetOptionFirst(Me).Checked Then
                        x = .Sheets.Count
                        For b = 1 To x
                            ' Each sheet name is a dictionary key, and its value is the trimmed
                            ' content of the cell at the address typed in Text1.
                            d.Add(.Sheets(b).Name, Trim(.Sheets(b).Range(s判定).Value))
                        Next
                    End If

                    If Option2.Checked Then
                        For b = 1 To .Sheets.Count
                            d.Add(.Sheets(b).Name, LCase(.Sheets(b).Name))
                        Next
                    End If

                    ' The distinct sort keys are ordered, and then the sheets whose key equals
                    ' each key in turn are collected, so sheets sharing a key stay together in
                    ' dictionary order. For example, A has key "2" and B and C have key "1"; if
                    ' the keys sort as "1","2", the result is B, C, A.
                    aa = d.Values.Distinct().ToArray()
                    支持带数字的文本数组排序(aa, True, False)

                    ls = New List(Of String)
                    For Each FilterText In aa
                        q = From p In d Where p.Value = FilterText Select p
                        For Each kv In q
                            ls.Add(kv.Key)
                        Next
                    Next
                    aa = ls.ToArray()

                End If

                If GetOptionThird(Me).Checked Then
                    If ExcelComboBox.Text = "" Then
                        MsgBox(ResourceStrings.StringTable.GetString(421368), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                        ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                        Exit Sub
                    End If
                    aa = Split(GetWorkbookSelector(Me).Text, ResourceStrings.StringTable.GetString(12516))
                End If

                If GetOptionFourth(Me).Checked Then
                    If SourceTextBox.Text = "" Or SelectedRange Is Nothing Then
                        MsgBox(ResourceStrings.StringTable.GetString(421386), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                        .ScreenUpdating = True
                        Exit Sub
                    End If

                    Ws工作表 = CType(SelectedRange.Parent, Excel.Worksheet)
                    Rng = .Intersect(Ws工作表.UsedRange, SelectedRange)
                    If Rng Is Nothing Then
                        MsgBox(ResourceStrings.StringTable.GetString(421432), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                        .ScreenUpdating = True
                        Exit Sub
                    End If

                    FilterText = ""
                    For b = 1 To .Sheets.Count
                        aa(b - 1) = .Sheets(b).Name
                    Next

                    For Each cell As Excel.Range In Rng
                        v = cell.Value
                        ' Only non-empty cells that differ from a resource-table string and
                        ' exactly match an existing sheet name are taken. A name repeated in the
                        ' range is added each time it appears.
                        If Not ExcelTools.ExcelHelper.IsEmptyValue(v) And Convert.ToString(v) <> ResourceStrings.StringTable.GetString(21124) Then
                            If aa.Contains(CStr(v)) Then
                                If FilterText <> "" Then
                                    FilterText = FilterText & ResourceStrings.StringTable.GetString(12516) & CStr(v)
                                Else
                                    FilterText = CStr(v)
                                End If
                            End If
                        End If
                    Next

                    ' Removes one trailing character when the joined string ends with it.
                    If Strings.Right(FilterText, 1) = ResourceStrings.StringTable.GetString(12516) Then
                        FilterText = Strings.Left(FilterText, Len(FilterText) - 1)
                    End If

                    If Len(FilterText) <> 0 Then
                        aa = Split(FilterText, ResourceStrings.StringTable.GetString(12516))
                        ' Repeated names can make the list longer than the sheet count, so the
                        ' extra tail is dropped.
                        If UBound(aa) + 1 > .Sheets.Count Then
                            ReDim Preserve aa(.Sheets.Count - 1)
                        End If
                    Else
                        MsgBox(ResourceStrings.StringTable.GetString(421432), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                        .ScreenUpdating = True
                        Exit Sub
                    End If
                End If

                ' m is the target position given to PXaction. Ascending sends aa(0) with 1, and
                ' descending sends the last element with 1, so names X, Y, Z go as Z=1, Y=2, X=3.
                m = 0
                If Is升序 Then
                    For b = 0 To UBound(aa)
                        m = m + 1
                        PXaction(WB表号, aa(b), m)
                    Next
                End If

                m = 0
                If Not Is升序 Then
                    For b = UBound(aa) To 0 Step -1
                        m = m + 1
                        PXaction(WB表号, aa(b), m)
                    Next
                End If

                .ScreenUpdating = True
            End With

            RefreshAfterSort()

        Catch ex As Exception
            ' Restores screen updating, which may have been off when the failure happened.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
