' Marks rows of the active worksheet that repeat a number, or that hold numbers one or two apart
' with matching column-2 and differing column-4 values, limited to rows whose column-5 date is
' after a cutoff the user enters. Everything runs in CleanUpWorksheetRows. It first checks the
' sheet, then records each number's first row in a dictionary, colouring later repeats as it goes.
' A second pass looks up each number's +1 and +2 neighbours in that dictionary. Every coloured row
' joins one union range, which is unhidden and reported, and any exception hands control to
' RestoreExcelState.
Imports Microsoft.Office.Interop
Imports ExcelTools

Partial Public Class About
    Inherits System.Windows.Forms.Form

    Private Sub CleanUpWorksheetRows()

        Try

            ' With no workbook open the method stops before ActiveSheet is read, so nothing below
            ' runs against a missing sheet.
            If ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox(ResourceStrings.StringTable.GetString(548568), MsgBoxStyle.Information, GetResourceString(3290))
                Exit Sub
            End If

            ' If the active sheet is not a worksheet, this cast throws and the catch path runs.
            Dim 当前表 As Excel.Worksheet = CType(ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)
            Dim 标记数 As Integer = 0
            Dim 连号数 As Integer = 0
            Dim 显示行 As Excel.Range = Nothing
            Dim sht As Excel.Worksheet = 当前表

            ' Four guards follow, each on a different cell. The TypeName test comes first, so the
            ' value comparison runs only when the cell holds the expected type. A match shows a
            ' message and exits before anything on the sheet changes.
            If TypeName(sht.Range(GetResourceString(31786)).Value) = ResourceStrings.StringTable.GetString(11418) AndAlso sht.Range(ResourceStrings.StringTable.GetString(31786)).Value = GetResourceString(548620) Then
                MsgBox(ResourceStrings.StringTable.GetString(548642), MsgBoxStyle.Information, GetResourceString(3290))
                Exit Sub
            End If

            If TypeName(sht.Range(ResourceStrings.StringTable.GetString(28484)).Value) = CStr(GetResourceString(11418)) AndAlso sht.Range(ResourceStrings.StringTable.GetString(28484)).Value = GetResourceString(548748) Then
                MsgBox(ResourceStrings.StringTable.GetString(548760), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                Exit Sub
            End If

            If TypeName(sht.Range(GetResourceString(116122)).Value) = ResourceStrings.StringTable.GetString(11418) AndAlso sht.Range(ResourceStrings.StringTable.GetString(116122)).Value = ResourceStrings.StringTable.GetString(548856) Then
                MsgBox(ResourceStrings.StringTable.GetString(548866), MsgBoxStyle.Information, GetResourceString(3290))
                Exit Sub
            End If

            If TypeName(sht.Range(ResourceStrings.StringTable.GetString(113636)).Value) = ResourceStrings.StringTable.GetString(11418) AndAlso sht.Range(ResourceStrings.StringTable.GetString(113636)).Value = GetResourceString(548960) Then
                MsgBox(GetResourceString(548972), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                Exit Sub
            End If

            ' A result below 5 stops the method with a message, before the form is hidden.
            Dim 最后行 As Integer = ExcelHelper.GetLastRow(当前表, 8)
            If 最后行 < 5 Then
                MsgBox(GetResourceString(549068), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                Exit Sub
            End If

            ' The form is hidden before the prompt and stays hidden through the final message.
            Me.Hide()

            Dim 截止日期 As Date = Today
            ' The default cutoff is the day before the first of last month, which is the last day
            ' of the month two months back. In the fourth month it proposes the last day of the
            ' second month. Cancelling the prompt returns an empty string, which CDate rejects, so
            ' the catch path runs.
            Dim 月初 As Date = New Date(Today.Year, Today.Month, 1)
            月初 = 月初.AddMonths(-1)
            截止日期 = 月初.AddDays(-1)
            截止日期 = CDate(InputBox(ResourceStrings.StringTable.GetString(549112), ResourceStrings.StringTable.GetString(3290), 截止日期.Year & CStr(GetResourceString(4082)) & 截止日期.Month & CStr(GetResourceString(4082)) & 截止日期.Day))

            ' Earlier marks are cleared before the repeats below are coloured.
            CallByName(CallByName(sht.Rows(ResourceStrings.StringTable.GetString(549166) & 最后行), ResourceStrings.StringTable.GetString(44130), CallType.Get), ResourceStrings.StringTable.GetString(44150), CallType.Let, Excel.Constants.xlNone)

            ' The array is 1-based, and the loop treats array row i as sheet row i+1. Blank cells
            ' come back as Nothing and are skipped.
            Dim 编号Array(,) As Object = CType(sht.Range(CStr(GetResourceString(549154)) & 最后行).Value, Object(,))
            ' Maps each number's text to the first sheet row it appears on. The consecutive-number
            ' pass below looks up only these first rows.
            Dim 编号行 As New Dictionary(Of String, Integer)

            For i As Integer = 1 To 最后行 - 1
                If 编号Array(i, 1) IsNot Nothing Then
                    If 编号行.Keys.Contains(CStr(编号Array(i, 1))) Then
                        ' The first occurrence is never coloured here. A number on rows 3, 7 and 9
                        ' keeps row 3 as its key. Rows 7 and 9 are coloured only if their column-5
                        ' date is after the cutoff, adding up to 2 to 标记数. A non-date in column 5
                        ' makes CDate throw.
                        If CDate(CallByName(sht.Cells(i + 1, 5), ResourceStrings.StringTable.GetString(10206), CallType.Get)) > 截止日期 Then
                            CallByName(CallByName(sht.Rows(i + 1), ResourceStrings.StringTable.GetString(44130), CallType.Get), ResourceStrings.StringTable.GetString(163550), CallType.Let, 65535)
                            If 显示行 Is Nothing Then
                                显示行 = CType(sht.Rows(i + 1), Excel.Range)
                            Else
                                显示行 = ExcelHelper.ExcelApp.Union(显示行, CType(sht.Rows(i + 1), Excel.Range))
                            End If
                            标记数 += 1
                        End If
                    Else
                        编号行(CStr(编号Array(i, 1))) = i + 1
                    End If
                End If
            Next

            ' This sets a boolean property, named by a resource string, on the same block of rows
            ' whose colour was cleared above.
            CallByName(sht.Rows(ResourceStrings.StringTable.GetString(549166) & 最后行), ResourceStrings.StringTable.GetString(10732), CallType.Let, True)

            Dim 序号 As Long = 0
            Dim 下一编号 As String = ""
            Dim 再下一编号 As String = ""
            Dim 本行 As Integer = 0
            Dim 下一行 As Integer = 0
            Dim 再下一行 As Integer = 0

            ' A key without "+" makes Split(...)(1) throw. Val drops padding: "X+007" gives 7,
            ' so the next numbers are padded back to the same width, "008" and "009".
            For Each 编号 As String In 编号行.Keys
                序号 = CLng(Val(编号.Split("+"c)(1)))
                下一编号 = 编号.Split("+"c)(0) & CStr(GetResourceString(37896)) & Format(序号 + 1, New String("0"c, Len(编号.Split("+"c)(1))))
                再下一编号 = 编号.Split("+"c)(0) & ResourceStrings.StringTable.GetString(37896) & Format(序号 + 2, New String("0"c, Len(编号.Split("+"c)(1))))
                本行 = 编号行(编号)

                ' A key "A+0099" gives 序号 99 and width 4, so the neighbours end in "0100" and
                ' "0101". The separator placed between prefix and digits comes from a resource
                ' string, not the literal "+". A value wider than the pattern keeps all its
                ' digits: "A+99" leads to "100".
                If 编号行.Keys.Contains(下一编号) Then
                    下一行 = 编号行(下一编号)
                    ' A pair qualifies when column 2 matches, column 4 differs, and at least one
                    ' of the two column-5 dates is after the cutoff.
                    If CStr(CallByName(sht.Cells(本行, 2), ResourceStrings.StringTable.GetString(10206), CallType.Get)) = CStr(CallByName(sht.Cells(下一行, 2), ResourceStrings.StringTable.GetString(10206), CallType.Get)) _
                        AndAlso CStr(CallByName(sht.Cells(本行, 4), CStr(GetResourceString(10206)), CallType.Get)) <> CStr(CallByName(sht.Cells(下一行, 4), ResourceStrings.StringTable.GetString(10206), CallType.Get)) _
                        AndAlso (CDate(CallByName(sht.Cells(本行, 5), CStr(GetResourceString(10206)), CallType.Get)) > 截止日期 OrElse CDate(CallByName(sht.Cells(下一行, 5), ResourceStrings.StringTable.GetString(10206), CallType.Get)) > 截止日期) Then
                        ' Both rows get the same colour and join the union. 连号数 counts pairs, not
                        ' rows.
                        CallByName(CallByName(sht.Rows(本行), ResourceStrings.StringTable.GetString(44130), CallType.Get), CStr(GetResourceString(163550)), CallType.Let, 10092288)
                        CallByName(CallByName(sht.Rows(下一行), CStr(GetResourceString(44130)), CallType.Get), CStr(GetResourceString(163550)), CallType.Let, 10092288)
                        If 显示行 Is Nothing Then
                            显示行 = CType(sht.Rows(本行), Excel.Range)
                        Else
                            显示行 = ExcelHelper.ExcelApp.Union(显示行, CType(sht.Rows(本行), Excel.Range))
                        End If
                        If 显示行 Is Nothing Then
                            显示行 = CType(sht.Rows(下一行), Excel.Range)
                        Else
                            显示行 = ExcelHelper.ExcelApp.Union(显示行, CType(sht.Rows(下一行), Excel.Range))
                        End If
                        连号数 += 1
                    End If
                End If

                ' This check is independent of the +1 check, so one key can add 2 to 连号数. A row
                ' can also join the union more than once.
                If 编号行.Keys.Contains(再下一编号) Then
                    再下一行 = 编号行(再下一编号)
                    If CStr(CallByName(sht.Cells(本行, 2), CStr(GetResourceString(10206)), CallType.Get)) = CStr(CallByName(sht.Cells(再下一行, 2), CStr(GetResourceString(10206)), CallType.Get)) _
                        AndAlso CStr(CallByName(sht.Cells(本行, 4), ResourceStrings.StringTable.GetString(10206), CallType.Get)) <> CStr(CallByName(sht.Cells(再下一行, 4), CStr(GetResourceString(10206)), CallType.Get)) _
                        AndAlso (CDate(CallByName(sht.Cells(本行, 5), ResourceStrings.StringTable.GetString(10206), CallType.Get)) > 截止日期 OrElse CDate(CallByName(sht.Cells(再下一行, 5), ResourceStrings.StringTable.GetString(10206), CallType.Get)) > 截止日期) Then
                        CallByName(CallByName(sht.Rows(本行), ResourceStrings.StringTable.GetString(44130), CallType.Get), CStr(GetResourceString(163550)), CallType.Let, 10092288)
                        CallByName(CallByName(sht.Rows(再下一行), ResourceStrings.StringTable.GetString(44130), CallType.Get), ResourceStrings.StringTable.GetString(163550), CallType.Let, 10092288)
                        If 显示行 Is Nothing Then
                            显示行 = CType(sht.Rows(本行), Excel.Range)
                        Else
                            显示行 = ExcelHelper.ExcelApp.Union(显示行, CType(sht.Rows(本行), Excel.Range))
                        End If
                        If 显示行 Is Nothing Then
                            显示行 = CType(sht.Rows(再下一行), Excel.Range)
                        Else
                            显示行 = ExcelHelper.ExcelApp.Union(显示行, CType(sht.Rows(再下一行), Excel.Range))
                        End If
                        连号数 += 1
                    End If
                End If
            Next

            sht = Nothing

            ' The union exists only if something was marked. Its rows are unhidden so every
            ' reported row is visible.
            If 显示行 IsNot Nothing Then
                显示行.EntireRow.Hidden = False
                MsgBox(显示行.Address(, , Excel.XlReferenceStyle.xlA1))
            End If

            ' The active window is split at row 1 before the panes are frozen.
            SetSplitRow(ExcelHelper.ExcelApp.ActiveWindow, 1)
            ExcelHelper.ExcelApp.ActiveWindow.FreezePanes = True

            Me.Hide()

            ' Argument 0 is the repeat count and argument 1 is the consecutive-pair count.
            MsgBox(String.Format(CStr(GetResourceString(549174)), 标记数, 连号数), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))

        Catch ex As Exception
            ' Any failure, including a bad date in column 5 or a key without "+", ends here
            ' without a message from this method.
            RestoreExcelState()

        End Try
    End Sub

End Class
