' Copies worksheets from a list of chosen files into the active workbook. On click it makes sure a
' source folder is set and, unless Option4 hands the work to MergeSheets, gathers file paths into
' ExcelHelper.State, a 1-based list whose slot 0 is never read as a file. A first Try validates
' that list. A second Try opens each source workbook in turn and, for each selected sheet, copies
' it into the target, optionally copies values with CopySheetValues and then calls
' MergeSheetContent. Option1 takes every sheet, Option2 one sheet by position and Option3 sheets
' by name. Option5 appends each copy at the end and Option6 puts it first.
Imports Microsoft.Office.Interop
Imports ExcelTools
Imports ExcelWindowHooks

Partial Public Class MergeToolForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every early exit in the first stage shows the form again, so the user can change settings
    ''' and retry.
    ''' </summary>
    Private Sub OnConsolidateClicked(sender As Object, e As EventArgs) Handles Command1.Click

        Dim i As Integer
        Dim 数组(), 当前工作薄 As Excel.Worksheet
        Dim 目标工作薄 As Excel.Workbook
        Dim 目标工作表 As Excel.Worksheet
        Dim 目标表名称 As String
        Dim 进度表 As 进度
        Dim 序号, 表序号 As Double
        Dim 源工作薄 As Excel.Workbook
        Dim 源文件名 As String
        Dim 表名关键字 As String
        Dim 是否匹配 As Boolean
        Dim 有新格式 As Boolean
        Dim 窗口状态 As Integer
        Dim 活动表 As Excel.Worksheet

        ' When no folder is set, LoadSourceFolder gets one chance to set it. If it is still empty,
        ' the form closes, ZCTIP is shown and nothing is merged.
        If ExcelHelper.SourceFolder = "" Then
            ExcelTools.ExcelHelper.LoadSourceFolder()
            If ExcelHelper.SourceFolder = "" Then
                Me.Close()
                Call New ZCTIP().Show()
                Exit Sub
            End If
        End If

        ' With Option4 the whole job goes to MergeSheets, and none of the Excel settings below are
        ' changed.
        If Option4.Checked Then
            MergeSheets()
            Exit Sub
        End If

        源工作薄 = Nothing
        当前工作薄 = Nothing
        目标工作薄 = Nothing
        目标工作表 = Nothing
        目标表名称 = ""
        进度表 = New 进度

        Try
            Me.Hide()
            ' A workbook is added when none is open, so that ActiveSheet and, later,
            ' ActiveWorkbook have something to return.
            If ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                ExcelHelper.ExcelApp.Workbooks.Add()
            End If
            活动表 = ExcelHelper.ExcelApp.ActiveSheet
            ExcelHelper.IsSheetBlank(活动表, True)
            ExcelHelper.CollectFiles(CwjjCheck.Checked, CzmlCheck.Checked, True, "", CStr(GetResourceText(19196)), CStr(GetResourceText(19214)))

            ' State is compared with False only when its type name equals a resource value, so
            ' this test runs for just that one type. A match ends the run with the form shown
            ' again.
            If TypeName(ExcelHelper.State) = CStr(GetResourceText(34912)) AndAlso ExcelHelper.State = False Then
                Me.Show()
                Exit Sub
            End If

            ' UBound of 0 leaves nothing in slots 1 and up, which are the only ones the loops
            ' read.
            If ExcelHelper.State Is Nothing OrElse UBound(ExcelHelper.State) = 0 Then
                MsgBox(GetResourceText(34930), MsgBoxStyle.Information, GetResourceText(3290))
                Me.Show()
                Exit Sub
            End If

            ' A sheet with at most 65536 rows has the older row limit. If the last five characters
            ' of any chosen path, in upper case, match a resource value, the run stops with an
            ' error message.
            If CType(ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet).Rows.Count <= 65536 Then
                有新格式 = False
                For i = 1 To UBound(ExcelHelper.State)
                    If UCase(Strings.Right(CStr(ExcelHelper.State(i)), 5)) = CStr(GetResourceText(58700)) Then
                        有新格式 = True
                        Exit For
                    End If
                Next
                If 有新格式 Then
                    MsgBox(GetResourceText(537272), MsgBoxStyle.Critical, GetResourceText(3290))
                    Me.Show()
                    Exit Sub
                End If
            End If

            Call New VersionWarningForm().Show()

            ' State is tested again after the warning form is shown. If it is empty, the form
            ' comes back and the run stops.
            If ExcelHelper.State Is Nothing OrElse UBound(ExcelHelper.State) = 0 Then
                Me.Show()
                Exit Sub
            End If

            Application.DoEvents()
            Me.Hide()
            Application.DoEvents()

        Catch ex As Exception
            ' Only VB error 13 (type mismatch) restores ScreenUpdating and DisplayAlerts and ends
            ' the handler. Any other exception is ignored here, and the copy stage below still
            ' runs.
            If 进度表 IsNot Nothing Then 进度表.TopMost = False
            If Err.Number = 13 Then
                ExcelHelper.ExcelApp.ScreenUpdating = True
                ExcelHelper.ExcelApp.DisplayAlerts = True
                Exit Sub
            End If
        End Try

        Try
            源文件名 = ""
            ' Screen updating, link prompts and alerts stay off for the whole copy. They are set
            ' back near the end of the success path.
            ExcelHelper.ExcelApp.ScreenUpdating = False
            ExcelHelper.ExcelApp.AskToUpdateLinks = False
            目标工作薄 = ExcelHelper.ExcelApp.ActiveWorkbook
            ExcelHelper.ExcelApp.DisplayAlerts = False

            数组 = Nothing
            ' Each target sheet that passes three late-bound checks is renamed and added to 数组.
            ' The checks read properties whose names come from GetResourceText. 数组 grows by one
            ' slot per match, and the first match creates slot 0. The sheets collected here are
            ' the ones deleted at the end.
            For 序号 = 1 To 目标工作薄.Sheets.Count
                If CallByName(CallByName(目标工作薄.Sheets(序号), CStr(GetResourceText(52516)), CallType.Get), CStr(GetResourceText(45394)), CallType.Get) = CStr(GetResourceText(29028)) Then
                    If CallByName(CallByName(目标工作薄.Sheets(序号), CStr(GetResourceText(45380)), CallType.Get, 1, 1), CStr(GetResourceText(38136)), CallType.Get) = "" Then
                        If CallByName(目标工作薄.Sheets(序号), CStr(GetResourceText(14736)), CallType.Get) <> CStr(GetResourceText(483910)) Then
                            If 数组 IsNot Nothing Then
                                ReDim Preserve 数组(UBound(数组) + 1)
                            Else
                                ReDim 数组(0)
                            End If
                            ' Appending the sheet index makes each written value distinct. For
                            ' example, sheets 2 and 5 get the same prefix followed by "2" and "5".
                            CallByName(目标工作薄.Sheets(序号), CStr(GetResourceText(14736)), CallType.Let, CStr(GetResourceText(62468)) & 序号)
                            数组(UBound(数组)) = 目标工作薄.Sheets(序号)
                        End If
                    End If
                End If
            Next

            窗口状态 = ExcelHelper.ExcelApp.ActiveWindow.WindowState
            ' The window is minimized only when WindowHooks.RefreshPending is set. 窗口状态, saved
            ' just above, lets the same condition restore it later.
            If WindowHooks.RefreshPending Then
                ExcelHelper.ExcelApp.ActiveWindow.WindowState = Excel.XlWindowState.xlMinimized
            End If

            进度表.Show()
            Application.DoEvents()

            If Option1.Checked = True Then
                For 序号 = 1 To UBound(ExcelHelper.State)
                    ' The target workbook's own path is skipped, so it is never opened over
                    ' itself.
                    If ExcelHelper.State(序号) <> 目标工作薄.FullName Then
                        源工作薄 = ExcelHelper.ExcelApp.Workbooks.Open(CStr(ExcelHelper.State(序号)), False)
                        If 源工作薄 IsNot Nothing OrElse ExcelHelper.ValidateWorkbookPath(源工作薄, 目标工作薄.FullName, CStr(ExcelHelper.State(序号))) Then
                            进度表.TopMost = True
                            进度表.Show()
                            进度表.TopMost = False
                            源文件名 = NormalizeText(源工作薄.Name)

                            For 表序号 = 1 To 源工作薄.Sheets.Count
                                进度表.Label2.Text = 源工作薄.Name
                                进度表.JD2.Text = CStr(CallByName(源工作薄.Sheets(表序号), CStr(GetResourceText(11956)), CallType.Get))
                                Application.DoEvents()
                                当前工作薄 = 源工作薄.Worksheets(表序号)

                                ' A sheet is skipped only when both tests hold: the used-range
                                ' address equals a resource value and the type name of a property
                                ' of A1 equals another. And evaluates both sides, so both are
                                ' always read.
                                If Not (当前工作薄.UsedRange.Address(, , Excel.XlReferenceStyle.xlA1) = CStr(GetResourceText(29028)) And TypeName(CallByName(当前工作薄.Cells(1, 1), CStr(GetResourceText(10206)), CallType.Get)) = CStr(GetResourceText(21124))) Then
                                    ' A very hidden sheet is made only hidden so that Copy can act
                                    ' on it. The change is discarded when the source closes
                                    ' without saving.
                                    If 当前工作薄.Visible = Excel.XlSheetVisibility.xlSheetVeryHidden Then
                                        当前工作薄.Visible = Excel.XlSheetVisibility.xlSheetHidden
                                    End If

                                    ' Copy with After or Before makes the new sheet the active
                                    ' one, which is why ActiveSheet is read right after as the
                                    ' copy.
                                    If Option5.Checked = True Then
                                        当前工作薄.Copy(After:=目标工作薄.Sheets(目标工作薄.Sheets.Count))
                                        ' Values are copied onto the new sheet only while
                                        ' ExcelHelper.RetryCount stays below 12.
                                        If ExcelHelper.RetryCount < 12 Then
                                            活动表 = 目标工作薄.ActiveSheet
                                            CopySheetValues(当前工作薄, 活动表)
                                        End If
                                    End If

                                    If Option6.Checked = True Then
                                        当前工作薄.Copy(Before:=目标工作薄.Sheets(1))
                                        If ExcelHelper.RetryCount < 12 Then
                                            活动表 = 目标工作薄.ActiveSheet
                                            CopySheetValues(当前工作薄, 活动表)
                                        End If
                                    End If

                                    目标工作表 = 目标工作薄.ActiveSheet
                                    ' If neither Option5 nor Option6 is checked, nothing is
                                    ' copied, and MergeSheetContent gets whatever sheet is active
                                    ' in the target.
                                    MergeSheetContent(当前工作薄, 目标工作表, 源文件名)
                                End If
                            Next

                            源工作薄.Close(False)
                        End If
                    End If
                Next
            End If

            ' Option2 takes just the sheet at the 1-based position typed in Text1 from each file.
            If Option2.Checked = True Then
                For 序号 = 1 To UBound(ExcelHelper.State)
                    If ExcelHelper.State(序号) <> 目标工作薄.FullName Then
                        进度表.Show()
                        源工作薄 = ExcelHelper.ExcelApp.Workbooks.Open(CStr(ExcelHelper.State(序号)), False)
                        If 源工作薄 IsNot Nothing OrElse ExcelHelper.ValidateWorkbookPath(源工作薄, 目标工作薄.FullName, CStr(ExcelHelper.State(序号))) Then
                            进度表.TopMost = False
                            源文件名 = NormalizeText(源工作薄.Name)
                            进度表.JD2.Text = 源工作薄.Name
                            Application.DoEvents()
                            目标表名称 = Strings.Left(源工作薄.Name, InStr(Trim(源工作薄.Name), CStr(GetResourceText(133528))) - 1)
                            表序号 = Val(Text1.Text)

                            ' Val gives 0 for text that does not start with a number, which fails
                            ' this range test. In that case the file is only opened and closed.
                            If 表序号 >= 1 And 表序号 <= 源工作薄.Sheets.Count Then
                                当前工作薄 = 源工作薄.Worksheets(表序号)

                                If Not (当前工作薄.UsedRange.Address(, , Excel.XlReferenceStyle.xlA1) = CStr(GetResourceText(29028)) And TypeName(CallByName(当前工作薄.Cells(1, 1), CStr(GetResourceText(10206)), CallType.Get)) = CStr(GetResourceText(21124))) Then
                                    If 当前工作薄.Visible = Excel.XlSheetVisibility.xlSheetVeryHidden Then
                                        当前工作薄.Visible = Excel.XlSheetVisibility.xlSheetHidden
                                    End If

                                    If Option5.Checked = True Then
                                        当前工作薄.Copy(After:=目标工作薄.Sheets(目标工作薄.Sheets.Count))
                                        ' With Check1, the copied sheet is renamed to 目标表名称. After
                                        ' an append it sits at the last index, and after a Before
                                        ' copy at index 1.
                                        If Check1.CheckState = CheckState.Checked Then
                                            CallByName(目标工作薄.Sheets(目标工作薄.Sheets.Count), CStr(GetResourceText(11956)), CallType.Let, 目标表名称)
                                        End If
                                        If ExcelHelper.RetryCount < 12 Then
                                            活动表 = 目标工作薄.ActiveSheet
                                            CopySheetValues(当前工作薄, 活动表)
                                        End If
                                    End If

                                    If Option6.Checked = True Then
                                        当前工作薄.Copy(Before:=目标工作薄.Sheets(1))
                                        If Check1.CheckState = CheckState.Checked Then
                                            CallByName(目标工作薄.Sheets(1), CStr(GetResourceText(11956)), CallType.Let, 目标表名称)
                                        End If
                                        If ExcelHelper.RetryCount < 12 Then
                                            活动表 = 目标工作薄.ActiveSheet
                                            CopySheetValues(当前工作薄, 活动表)
                                        End If
                                    End If

                                    目标工作表 = 目标工作薄.ActiveSheet
                                    MergeSheetContent(当前工作薄, 目标工作表, 源文件名)
                                End If
                            End If

                            源工作薄.Close(False)
                        End If
                    End If
                Next
            End If

            是否匹配 = False
            ' Option3 picks sheets by the name in Text2. An unchecked MergeHeaderCheck needs an
            ' exact match, while a checked one accepts any name containing the keyword. An empty
            ' keyword then matches every sheet, since InStr of an empty string returns 1.
            If Option3.Checked = True Then
                表名关键字 = Trim(Text2.Text)
                For 序号 = 1 To UBound(ExcelHelper.State)
                    If ExcelHelper.State(序号) <> 目标工作薄.FullName Then
                        源工作薄 = ExcelHelper.ExcelApp.Workbooks.Open(CStr(ExcelHelper.State(序号)), False)
                        If 源工作薄 IsNot Nothing OrElse ExcelHelper.ValidateWorkbookPath(源工作薄, 目标工作薄.FullName, CStr(ExcelHelper.State(序号))) Then
                            进度表.TopMost = True
                            进度表.Show()
                            进度表.TopMost = False
                            源文件名 = NormalizeText(源工作薄.Name)
                            进度表.JD2.Text = 源工作薄.Name
                            Application.DoEvents()
                            目标表名称 = Strings.Left(源工作薄.Name, InStr(Trim(源工作薄.Name), CStr(GetResourceText(133528))) - 1)

                            For 表序号 = 1 To 源工作薄.Sheets.Count
                                是否匹配 = False
                                If Not MergeHeaderCheck.Checked Then
                                    If CallByName(源工作薄.Worksheets(表序号), CStr(GetResourceText(11956)), CallType.Get) = 表名关键字 Then
                                        是否匹配 = True
                                    End If
                                End If
                                If MergeHeaderCheck.Checked Then
                                    If InStr(CStr(CallByName(源工作薄.Worksheets(表序号), CStr(GetResourceText(11956)), CallType.Get)), 表名关键字) > 0 Then
                                        是否匹配 = True
                                    End If
                                End If

                                If 是否匹配 Then
                                    当前工作薄 = 源工作薄.Worksheets(表序号)

                                    If Not (当前工作薄.UsedRange.Address(, , Excel.XlReferenceStyle.xlA1) = CStr(GetResourceText(29028)) And TypeName(CallByName(当前工作薄.Cells(1, 1), CStr(GetResourceText(10206)), CallType.Get)) = CStr(GetResourceText(21124))) Then
                                        ' With Check2, the source sheet is renamed before copying,
                                        ' so the copy carries the new name.
                                        If Check2.CheckState = CheckState.Checked Then
                                            当前工作薄.Name = 目标表名称
                                        End If

                                        If 当前工作薄.Visible = Excel.XlSheetVisibility.xlSheetVeryHidden Then
                                            当前工作薄.Visible = Excel.XlSheetVisibility.xlSheetHidden
                                        End If

                                        If Option5.Checked = True Then
                                            当前工作薄.Copy(After:=目标工作薄.Sheets(目标工作薄.Sheets.Count))
                                            If ExcelHelper.RetryCount < 12 Then
                                                活动表 = 目标工作薄.ActiveSheet
                                                CopySheetValues(当前工作薄, 活动表)
                                            End If
                                        End If

                                        If Option6.Checked = True Then
                                            当前工作薄.Copy(Before:=目标工作薄.Sheets(1))
                                            If ExcelHelper.RetryCount < 12 Then
                                                活动表 = 目标工作薄.ActiveSheet
                                                CopySheetValues(当前工作薄, 活动表)
                                            End If
                                        End If

                                        目标工作表 = 目标工作薄.ActiveSheet
                                        MergeSheetContent(当前工作薄, 目标工作表, 源文件名)
                                    End If

                                    ' Not binds before Or. The loop therefore stops after the
                                    ' first matched sheet when matching is exact or Check2 is on,
                                    ' so one sheet per file is taken.
                                    If Not MergeHeaderCheck.Checked Or Check2.Checked Then Exit For
                                End If
                            Next

                            源工作薄.Close(False)
                        End If
                    End If
                Next
            End If

            ' The form and the progress window close before cleanup, so the final message box
            ' appears on its own.
            Me.Close()
            进度表.Close()

            ' The marked sheets are deleted only when the target has more sheets than were marked,
            ' so at least one sheet remains. Any error ends the deletion silently, and the sheets
            ' after it stay.
            If 数组 IsNot Nothing AndAlso 目标工作薄.Sheets.Count > 数组.Length Then
                Try
                    For Each 空表 As Excel.Worksheet In 数组
                        空表.Delete()
                    Next
                Catch ex As Exception
                End Try
            End If

            ' The window state saved before the copy is put back only under the same flag that
            ' minimized it.
            If WindowHooks.RefreshPending Then
                ExcelHelper.ExcelApp.ActiveWindow.WindowState = CType(窗口状态, Excel.XlWindowState)
            End If

            ExcelHelper.ExcelApp.ScreenUpdating = True
            ExcelHelper.ExcelApp.DisplayAlerts = True
            ExcelHelper.ExcelApp.AskToUpdateLinks = True
            MsgBox(GetResourceText(537420), MsgBoxStyle.Information, GetResourceText(3290))

        Catch ex As Exception
            ' Errors in the copy stage go to ExcelHelper.MsgErr. The Excel settings turned off
            ' earlier are not restored on this path.
            If 进度表 IsNot Nothing Then 进度表.TopMost = False
            ExcelHelper.MsgErr()
        End Try

    End Sub
End Class
