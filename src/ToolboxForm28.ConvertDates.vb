' Converts date-like values in the selected Excel cells into real dates when Button1 is clicked,
' using options read from the form's check boxes, combo box and radio buttons. The selection is
' cut down to the sheet's used range, passed to the undo record, and then walked cell by cell with
' screen updating off. Each value is tried against a sequence of parsers in turn: separator-split
' or compact day/month/year text, plain IsDate, text with its digit characters normalised,
' eight-digit and six-digit numbers, and finally a form ending in a two-digit year. The first
' parse that yields a date passes the cell, the date and the chosen options to ApplyCellFormat,
' and this method leaves cells that match no parser unchanged.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ToolboxForm28
    Inherits System.Windows.Forms.Form

    Private Sub ProcessSelectedDates(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim wks As Excel.Worksheet
        Dim m_str As String
        Dim m_bln1 As Boolean
        Dim m_bln2 As Boolean
        Dim m_bln3 As Boolean
        Dim m_bln4 As Boolean
        Dim y_值 As Object
        Dim s_str As String
        Dim m_bln5 As Boolean
        Dim s_fun As String
        Dim m_num As Integer
        Dim m_bln6 As Boolean
        Dim rng1 As Excel.Range
        Dim n_str As String
        Dim m_num1 As Integer
        Dim m_num2 As Integer
        Dim m_num3 As Integer
        Try
            Dim rng As Excel.Range = Nothing
            ' The method returns without any message unless the selection's type name equals a
            ' stored string, so other kinds of selection are ignored.
            If TypeName(ExcelTools.ExcelHelper.ExcelApp.Selection) <> ResourceLoader.StringResources.MNqA3mNKj59(3388) Then Exit Sub
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub
            rng = CType(ExcelTools.ExcelHelper.ExcelApp.Selection, Excel.Range)
            wks = CType(rng.Parent, Excel.Worksheet)
            ' Intersect returns Nothing when the selection lies wholly outside the used range.
            ' That case is reported at the rng Is Nothing check, after the form has closed.
            rng = ExcelTools.ExcelHelper.ExcelApp.Intersect(rng, wks.UsedRange)
            m_str = ""
            ' Every control value is copied into a local here, before Me.Close, so that later
            ' steps depend only on these locals.
            m_bln1 = WorkbookOption.Checked
            m_bln2 = ClearFormatCheck.Checked
            m_bln3 = ExcludeSheetsCheck.Checked
            m_bln4 = SortCheck.Checked
            ' An empty separator switches off the whole separator-based parsing block inside the
            ' loop.
            s_str = CStr(IIf(YearCheck.Checked, ComboYS.Text, ""))
            m_bln5 = YearOptionThree.Checked
            s_fun = ""
            m_num = 0
            ' Each radio button sets its own pair of s_fun and m_num (1 to 8). If several were
            ' checked, the last one tested wins. If none is checked, s_fun stays empty and m_num
            ' stays 0.
            If RadioButton1.Checked Then
                s_fun = ResourceLoader.StringResources.MNqA3mNKj59(150526)
                m_num = 1
            End If
            If RadioButton2.Checked Then
                s_fun = ResourceLoader.StringResources.MNqA3mNKj59(150550)
                m_num = 2
            End If
            If RadioButton3.Checked Then
                s_fun = ResourceLoader.StringResources.MNqA3mNKj59(150574)
                m_num = 3
            End If
            If RadioButton4.Checked Then
                s_fun = ResourceLoader.StringResources.MNqA3mNKj59(150596)
                m_num = 4
            End If
            If RadioButton5.Checked Then
                s_fun = ResourceLoader.StringResources.MNqA3mNKj59(150620)
                m_num = 5
            End If
            If RadioButton6.Checked Then
                s_fun = CStr(BoxValue(150638))
                m_num = 6
            End If
            If RadioButton7.Checked Then
                s_fun = CStr(BoxValue(150656))
                m_num = 7
            End If
            If RadioButton8.Checked Then
                s_fun = ResourceLoader.StringResources.MNqA3mNKj59(150676)
                m_num = 8
            End If
            Me.Close()
            n_str = ""
            If rng Is Nothing Then
                MsgBox("没有找到任何工作表，不能使用本功能！", MsgBoxStyle.Information, "友情提示")
                Exit Sub
            End If
            ' The whole region is passed to the undo record before any cell is changed.
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(rng, 0)
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            m_bln6 = False
            For Each rng1 In rng
                y_值 = rng1.Value
                ' Error values, and values whose type name matches a stored string, are skipped
                ' before any parsing.
                If ExcelToolbox.ToolboxModule.IsErrorValue(y_值) Or TypeName(y_值) = ResourceLoader.StringResources.MNqA3mNKj59(21124) Then Continue For

                If s_str <> "" Then
                    ' m_bln6 is reset for each cell, so a year-first result from an earlier cell
                    ' never carries over.
                    m_bln6 = False
                    Dim m_bln7 As Boolean = False
                    If TypeName(y_值) = CStr(BoxValue(11418)) Then
                        ' Removing the separator and comparing lengths counts its occurrences.
                        ' With a one-character separator, a drop of exactly 2 means three
                        ' parts; they are read as numbers only when all of them are digits and
                        ' none is empty, as in "2023-06-".
                        Dim m_num4 As Integer = Len(y_值)
                        Dim o_rep As Object = CallByName(y_值, ResourceLoader.StringResources.MNqA3mNKj59(150716), CallType.Method, s_str, "")
                        If m_num4 - Len(o_rep) = 2 AndAlso IsNumeric(o_rep) AndAlso Array.IndexOf(Split(CStr(y_值), s_str), "") < 0 Then m_bln7 = True
                    End If
                    ' This is the compact form with no separator, used only when the earlier check
                    ' found no three-part split. Only 6- or 8-character numbers qualify.
                    If Not m_bln7 AndAlso s_str = ResourceLoader.StringResources.MNqA3mNKj59(22386) AndAlso IsNumeric(y_值) Then
                        If Len(y_值) = 6 Or Len(y_值) = 8 Then m_bln7 = True
                    End If

                    If m_bln7 Then
                        ' In the split branch, a first part between 1001 and 9998 followed by a
                        ' valid month and day marks the value as year-first (m_bln6). The value is
                        ' then left as text for IsDate further down rather than rebuilt here.
                        If s_str <> CStr(BoxValue(22386)) Then
                            Dim arr() As String = CType(CallByName(y_值, CStr(BoxValue(103046)), CallType.Method, s_str), String())
                            m_num1 = CInt(arr(0))
                            m_num2 = CInt(arr(1))
                            m_num3 = CInt(arr(2))
                            If m_num1 > 1000 AndAlso m_num1 < 9999 AndAlso m_num2 > 0 AndAlso m_num2 < 13 AndAlso m_num3 > 0 AndAlso m_num3 <= 31 Then
                                m_bln6 = True
                            End If
                        Else
                            ' Compact values are read as two digits, two digits, then the year.
                            ' For example, "150623" gives 15, 06 and 2000+23 = 2023, and
                            ' "15062023" gives the same three numbers.
                            m_num1 = CInt(Mid(CStr(y_值), 1, 2))
                            m_num2 = CInt(Mid(CStr(y_值), 3, 2))
                            If Len(y_值) = 6 Then
                                m_num3 = CInt(2000 + CDbl(Strings.Right(CStr(y_值), 2)))
                            ElseIf Len(y_值) = 8 Then
                                m_num3 = CInt(Strings.Right(CStr(y_值), 4))
                            End If
                        End If

                        Try
                            If Not m_bln6 Then
                                If m_num3 <= 1000 OrElse m_num3 >= 9999 Then Continue For
                                ' YearOptionThree decides the order. When checked, the first
                                ' number is the day and the second the month, so 15,06,2023
                                ' becomes 15 June 2023. When unchecked, the first is the month,
                                ' and 15 fails the 1-to-12 test, so the cell is skipped.
                                If m_bln5 Then
                                    If m_num2 < 1 OrElse m_num2 > 12 Then Continue For
                                    If m_num1 < 1 OrElse m_num1 > 31 Then Continue For
                                    y_值 = New Date(m_num3, m_num2, m_num1)
                                Else
                                    If m_num1 < 1 OrElse m_num1 > 12 Then Continue For
                                    If m_num2 < 1 OrElse m_num2 > 31 Then Continue For
                                    y_值 = New Date(m_num3, m_num1, m_num2)
                                End If
                            End If
                        Catch ex1 As Exception
                            ExcelTools.ExcelHelper.RestoreExcelState()
                            Continue For
                        End Try
                    End If
                End If

                ' When ExcludeSheetsCheck is set, a six-character numeric value whose last two
                ' characters match a stored string gets a stored suffix appended. This changes
                ' only the local copy that the date tests below read.
                If m_bln3 Then
                    If TypeName(y_值) <> ResourceLoader.StringResources.MNqA3mNKj59(11418) AndAlso IsNumeric(y_值) AndAlso Len(CStr(y_值)) = 6 Then
                        If Strings.Right(CStr(y_值), 2) = ResourceLoader.StringResources.MNqA3mNKj59(150734) Then
                            y_值 = CStr(y_值) & ResourceLoader.StringResources.MNqA3mNKj59(11050)
                        End If
                    End If
                End If

                If IsDate(y_值) Then
                    ApplyCellFormat(rng1, s_fun, m_num, m_bln1, CDate(y_值), m_bln2, m_bln4)
                    Continue For
                End If

                n_str = CStr(y_值)
                n_str = n_str.Replace(CStr(BoxValue(10872)), CStr(BoxValue(12516)))
                n_str = n_str.Replace(ResourceLoader.StringResources.MNqA3mNKj59(150742), CStr(BoxValue(29170)))
                n_str = n_str.Replace(CStr(BoxValue(104662)), CStr(BoxValue(4082)))
                ' Two sets of stored characters are each mapped onto the digits 1 to 9 and then 0.
                ' Text written with other digit characters becomes ordinary digits before IsDate
                ' is retried.
                n_str = n_str.Replace(CStr(BoxValue(29520)), CStr(1))
                n_str = n_str.Replace(CStr(BoxValue(29532)), CStr(2))
                n_str = n_str.Replace(CStr(BoxValue(29550)), CStr(3))
                n_str = n_str.Replace(CStr(BoxValue(29562)), CStr(4))
                n_str = n_str.Replace(CStr(BoxValue(29574)), CStr(5))
                n_str = n_str.Replace(ResourceLoader.StringResources.MNqA3mNKj59(29586), CStr(6))
                n_str = n_str.Replace(ResourceLoader.StringResources.MNqA3mNKj59(29604), CStr(7))
                n_str = n_str.Replace(ResourceLoader.StringResources.MNqA3mNKj59(29616), CStr(8))
                n_str = n_str.Replace(ResourceLoader.StringResources.MNqA3mNKj59(29628), CStr(9))
                n_str = n_str.Replace(ResourceLoader.StringResources.MNqA3mNKj59(29508), CStr(0))
                n_str = n_str.Replace(ResourceLoader.StringResources.MNqA3mNKj59(29526), CStr(1))
                n_str = n_str.Replace(ResourceLoader.StringResources.MNqA3mNKj59(29538), CStr(2))
                n_str = n_str.Replace(CStr(BoxValue(29556)), CStr(3))
                n_str = n_str.Replace(ResourceLoader.StringResources.MNqA3mNKj59(29568), CStr(4))
                n_str = n_str.Replace(CStr(BoxValue(29580)), CStr(5))
                n_str = n_str.Replace(CStr(BoxValue(29598)), CStr(6))
                n_str = n_str.Replace(CStr(BoxValue(29610)), CStr(7))
                n_str = n_str.Replace(ResourceLoader.StringResources.MNqA3mNKj59(29622), CStr(8))
                n_str = n_str.Replace(ResourceLoader.StringResources.MNqA3mNKj59(29634), CStr(9))
                n_str = n_str.Replace(ResourceLoader.StringResources.MNqA3mNKj59(29514), CStr(0))

                If IsDate(n_str) Then
                    ApplyCellFormat(rng1, s_fun, m_num, m_bln1, CDate(n_str), m_bln2, m_bln4)
                    Continue For
                End If

                ' Eight digits are split as 4-2-2. For example, "20230615" is rebuilt as year
                ' 2023, month 06, day 15. Digits that make no date, such as an ID number, are
                ' passed over.
                If Len(n_str) = 8 AndAlso IsNumeric(n_str) AndAlso n_str.IndexOf(ResourceLoader.StringResources.MNqA3mNKj59(29170)) <= 0 AndAlso IsDate(Mid(n_str, 1, 4) & CStr(BoxValue(4082)) & Mid(n_str, 5, 2) & ResourceLoader.StringResources.MNqA3mNKj59(4082) & Mid(n_str, 7, 2)) Then
                    ApplyCellFormat(rng1, s_fun, m_num, m_bln1, CDate(Mid(n_str, 1, 4) & CStr(BoxValue(4082)) & Mid(n_str, 5, 2) & ResourceLoader.StringResources.MNqA3mNKj59(4082) & Mid(n_str, 7, 2)), m_bln2, m_bln4)
                    Continue For
                End If

                ' Six digits are read as year then month. For example, "202306" passes with year
                ' 2023 and month 6 and is completed with a stored day suffix. "202313" fails the
                ' month test and falls through.
                If Len(n_str) = 6 AndAlso IsNumeric(n_str) AndAlso Val(Mid(n_str, 1, 4)) > 1000 AndAlso Val(Mid(n_str, 1, 4)) < 9999 AndAlso Val(Mid(n_str, 5, 2)) >= 1 AndAlso Val(Mid(n_str, 5, 2)) <= 12 Then
                    ApplyCellFormat(rng1, s_fun, m_num, m_bln1, CDate(Mid(n_str, 1, 4) & ResourceLoader.StringResources.MNqA3mNKj59(4082) & Mid(n_str, 5, 2) & CStr(BoxValue(150748))), m_bln2, m_bln4)
                    Continue For
                End If

                ' The last form requires two stored separators, each found after the first
                ' character. IndexOf returns 0 or -1 for a leading or missing separator, and both
                ' cases skip the cell.
                If n_str.IndexOf(CStr(BoxValue(5236))) <= 0 Then Continue For
                If n_str.IndexOf(CStr(BoxValue(4082))) <= 0 Then Continue For
                n_str = n_str.Replace(ResourceLoader.StringResources.MNqA3mNKj59(5236), ResourceLoader.StringResources.MNqA3mNKj59(4082))
                ' The length is checked before the year ending is widened, so the rebuilt text can
                ' be longer than 8 characters.
                If Not (Len(n_str) >= 6 And Len(n_str) <= 8) Then Continue For
                m_str = Strings.Right(n_str, 2)
                If IsNumeric(m_str) Then
                    ' Two-digit endings below 70 get one stored prefix and the rest get another,
                    ' so the pivot between them sits at 70. For example, an ending of 23 takes the
                    ' first prefix and 85 takes the second.
                    If Val(m_str) < 70 Then
                        m_str = CStr(BoxValue(134426)) & m_str
                    Else
                        m_str = ResourceLoader.StringResources.MNqA3mNKj59(150758) & m_str
                    End If
                    n_str = Strings.Left(n_str, Len(n_str) - 2) & m_str
                End If
                If IsDate(n_str) Then
                    ApplyCellFormat(rng1, s_fun, m_num, m_bln1, CDate(n_str), m_bln2, m_bln4)
                End If
            Next
            ' Screen updating is turned back on only when the loop finishes normally. An exception
            ' jumps straight to RestoreExcelState instead.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ExcelTools.ExcelHelper.ShowMessage(CStr(BoxValue(150766)))
        Catch ex As Exception
            ExcelTools.ExcelHelper.RestoreExcelState()
        End Try
    End Sub
End Class
