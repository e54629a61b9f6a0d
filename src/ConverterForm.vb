' Converts cell contents of the open Excel workbook between numbers and text from a dialog. Either
' button click picks the direction, and ConvertSelection picks the cells from whichever scope
' options are checked: FW1 for the selection, FW2 for the active sheet's used range, and FW3 for
' every worksheet. It backs those cells up through ExcelBridge.UndoRecord and hands each range to
' ConvertRange, which sets the number format and rewrites values through ConvertValue. Two check
' boxes, one for visible cells only and one for keeping a leading character as a format prefix,
' are restored from settings on load and saved whenever they change.
Imports Microsoft.Office.Interop

Public Class ConverterForm

    ''' <summary>
    ''' Both CheckedChanged handlers skip writing settings while this is True; Load sets it to False
    ''' once both boxes are restored.
    ''' </summary>
    Private isLoading As Boolean

    ''' <summary>
    ''' A shared constructor runs before any shared or instance member is used, so the string
    ''' resources are loaded before GetResourceString is first called.
    ''' </summary>
    Shared Sub New()
        ResourceLoader.StringResources.Initialize()
        Global.ResourceLoader.StringResources.Initialize()
    End Sub

    ''' <summary>
    ''' Returns Object, so callers wrap it in CStr wherever a String is required.
    ''' </summary>
    Friend Shared Function GetResourceString(ByVal id As Integer) As Object
        Return ResourceLoader.StringResources.GetString(id)
    End Function

    Private Sub ConverterForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
        ' Any non-empty stored value counts as checked, because the handlers below store either a
        ' resource string or "".
        If ExcelTools.ExcelHelper.ReadSetting(CStr(GetResourceString(40188))) <> "" Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If
        If ExcelTools.ExcelHelper.ReadSetting(CStr(GetResourceString(40206))) = "" Then
            chkBLMY.Checked = False
        Else
            chkBLMY.Checked = True
        End If
        isLoading = False
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    ''' <summary>
    ''' Both buttons share this handler, and only the sender's name chooses the direction: any
    ''' sender other than NUMtoText converts to numbers.
    ''' </summary>
    Private Sub ConvertButton_Click(sender As Object, e As EventArgs) Handles TextToNUM.Click, NUMtoText.Click
        Dim toNumber As Boolean
        toNumber = True
        If sender.Name = "NUMtoText" Then
            toNumber = False
        End If

        ConvertSelection(toNumber)
    End Sub

    Private Sub ConvertSelection(ByVal toNumber As Boolean)
        Dim sheet As Excel.Worksheet
        Dim target As Excel.Range
        Dim cellCount As Long
        Dim visibleOnly As Boolean
        Dim keepFormat As Boolean

        Try
            Dim app As Excel.Application = ExcelTools.ExcelHelper.ExcelApp
            ' With no workbook open the method leaves silently, before any option is read.
            If app.Workbooks.Count = 0 Then Exit Sub

            sheet = CType(app.ActiveSheet, Excel.Worksheet)
            target = Nothing
            cellCount = 0
            visibleOnly = CheckBox1.Checked
            keepFormat = chkBLMY.Checked

            ' The three scope options are tested independently, so each checked one runs its own
            ' pass, in the order FW1, FW2, FW3.
            If FW1.Checked Then
                ' Anything selected whose type name differs from the expected resource string ends
                ' the method with no message.
                If TypeName(app.Selection) <> CStr(GetResourceString(3388)) Then Exit Sub

                If sheet.ProtectContents Then
                    MsgBox("该工作表已保护,不能搜索", MsgBoxStyle.Information, "提示")
                    Exit Sub
                End If

                target = CType(app.Selection, Excel.Range)
                ' Intersecting with UsedRange trims whole-row or whole-column selections to the
                ' cells in use, and gives Nothing when the selection lies entirely outside them.
                target = app.Intersect(target, sheet.UsedRange)
                If target Is Nothing Then
                    MsgBox(GetResourceString(40260), MsgBoxStyle.Information, "提示")
                    Exit Sub
                End If

                If visibleOnly Then
                    target = ExcelBridge.UndoRecord.GetVisibleCells(target)
                    If target Is Nothing Then
                        MsgBox(GetResourceString(40304), MsgBoxStyle.Information, "提示")
                        Exit Sub
                    End If
                End If

                cellCount = ExcelTools.ExcelHelper.CountRangeCells(target)
                ' Above one million cells the user must confirm. The message ends with the count,
                ' for example 1200000, and answering No stops before any backup or change.
                If cellCount > 1000000 Then
                    If MsgBox(GetResourceString(40342) & cellCount, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "提示") = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If

                app.ScreenUpdating = False
                ' The backup is taken before conversion so the change can be undone, and
                ' ConvertRange catches its own errors, so the next line that restores
                ' ScreenUpdating still runs.
                ExcelBridge.UndoRecord.BackupRange(target, 0)
                ConvertRange(target, toNumber, cellCount, visibleOnly, keepFormat)
                app.ScreenUpdating = True
            End If

            If FW2.Checked Then
                If sheet.ProtectContents Then
                    MsgBox("该工作表已保护,不能搜索", MsgBoxStyle.Information, "提示")
                    Exit Sub
                End If

                ' This pass covers the active sheet's whole used range, whatever is selected.
                target = sheet.UsedRange
                If visibleOnly Then
                    target = ExcelBridge.UndoRecord.GetVisibleCells(target)
                    If target Is Nothing Then
                        MsgBox(GetResourceString(40418), MsgBoxStyle.Information, "提示")
                        Exit Sub
                    End If
                End If

                cellCount = ExcelTools.ExcelHelper.CountRangeCells(target)
                If cellCount > 1000000 Then
                    If MsgBox(GetResourceString(40342) & cellCount, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "提示") = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If

                app.ScreenUpdating = False
                ExcelBridge.UndoRecord.BackupRange(target, 0)
                ConvertRange(target, toNumber, cellCount, visibleOnly, keepFormat)
                app.ScreenUpdating = True
            End If

            If FW3.Checked Then
                ' One whole-workbook backup stands in for per-range backups. Protected sheets and
                ' sheets without visible cells are skipped silently, and no large-count
                ' confirmation is asked.
                ExcelBridge.UndoRecord.BackupWorkbook(app.ActiveWorkbook, 1)
                For Each sheet In app.Worksheets
                    If sheet.ProtectContents Then Continue For

                    target = sheet.UsedRange
                    If visibleOnly Then
                        target = ExcelBridge.UndoRecord.GetVisibleCells(target)
                        If target Is Nothing Then Continue For
                    End If

                    cellCount = ExcelTools.ExcelHelper.CountRangeCells(target)
                    app.ScreenUpdating = False
                    ConvertRange(target, toNumber, cellCount, visibleOnly, keepFormat)
                    app.ScreenUpdating = True
                Next
            End If

            app = Nothing
            ' The operation is recorded and the form closed even when no scope option was checked.
            ExcelBridge.UndoRecord.RecordOperation(CStr(GetResourceString(40468)))
            Me.Close()

        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the target's number format first, then takes one of two routes. With toNumber and
    ''' keepFormat it goes cell by cell; otherwise it goes area by area with array writes where
    ''' possible.
    ''' </summary>
    Private Sub ConvertRange(ByRef target As Excel.Range, ByVal toNumber As Boolean, ByVal cellCount As Long, ByVal visibleOnly As Boolean, ByVal keepFormat As Boolean)

        Dim sheet As Excel.Worksheet
        Dim area As Excel.Range
        Dim cell As Excel.Range
        Dim isFiltered As Boolean
        Dim areaIndex As Integer, rowIndex As Integer, columnIndex As Integer
        Dim prefix As String
        Dim values As Object(,)

        sheet = CType(target.Parent, Excel.Worksheet)

        Try
            If toNumber Then
                ' Setting "@" before writing makes Excel store the rewritten values as text rather
                ' than re-reading them as numbers.
                target.NumberFormatLocal = GetResourceString(40498)
            Else
                target.NumberFormatLocal = "@"
            End If

            If toNumber AndAlso keepFormat Then
                Dim text As String = ""
                prefix = ""

                ' Each cell is cleaned of non-printing characters and trimmed. If its first
                ' character is in the resource prefix set, it is cut off and later put in front of
                ' the cell's number format, so p123 with p in that set becomes 123 shown with a
                ' leading p.
                For Each cell In target
                    text = ExcelTools.ExcelHelper.ExcelApp.WorksheetFunction.Clean(CStr(cell.Value))
                    text = Trim(text)
                    If text = "" Then Continue For

                    prefix = Mid(text, 1, 1)
                    If CStr(GetResourceString(40514)).Contains(prefix) Then
                        text = Strings.Right(text, Len(text) - 1)
                    Else
                        prefix = ""
                    End If

                    If IsNumeric(text) Then
                        ' Every occurrence of the resource string is removed before Val, because
                        ' Val stops reading at the first character it can't parse.
                        text = Replace(text, CStr(GetResourceString(12516)), "", 1, -1, CompareMethod.Binary)
                        cell.Formula = Val(text)
                    End If

                    If prefix <> "" Then
                        cell.NumberFormatLocal = prefix & CStr(GetResourceString(40498))
                    End If
                Next
            Else
                area = Nothing

                '筛选状态
                isFiltered = sheet.FilterMode
                ' When a filter is on, visible-only is off and there are more than 10000 cells,
                ' ShowAllData clears the filter so whole-area array writes also reach hidden rows.
                If Not visibleOnly Then
                    If isFiltered Then
                        If cellCount > 10000 Then
                            sheet.ShowAllData()
                        End If
                    End If
                End If

                For areaIndex = 1 To target.Areas.Count
                    area = target.Areas(areaIndex)

                    ' A one-cell area's Value is a scalar rather than a 2-D array, so it is
                    ' converted directly.
                    If area.Rows.Count = 1 AndAlso area.Columns.Count = 1 Then
                        area.Formula = ConvertValue(area.Value, toNumber)
                    Else
                        values = CType(area.Value, Object(,))

                        For rowIndex = 1 To area.Rows.Count
                            For columnIndex = 1 To area.Columns.Count
                                ' This condition is false only when a filter stays active
                                ' (filtered, not visible-only, at most 10000 cells). For example,
                                ' 500 filtered cells are written one at a time, and the array is
                                ' not written back below.
                                If visibleOnly OrElse Not isFiltered OrElse cellCount > 10000 Then
                                    values(rowIndex, columnIndex) = ConvertValue(values(rowIndex, columnIndex), toNumber)
                                Else
                                    area(rowIndex, columnIndex).Value = ConvertValue(values(rowIndex, columnIndex), toNumber)
                                End If
                            Next
                        Next

                        If visibleOnly OrElse Not isFiltered OrElse cellCount > 10000 Then
                            area.Formula = values
                        End If
                    End If
                Next
            End If

        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the input unchanged unless a conversion applies. It returns Nothing for Nothing, and
    ''' for values of the checked type equal to one of seven fixed numbers.
    ''' </summary>
    Friend Shared Function ConvertValue(ByVal value As Object, ByVal toNumber As Boolean) As Object
        Dim prefix As String
        Dim result As Object = value
        Dim text As String = ""

        Try
            If value Is Nothing Then Return Nothing

            Dim isError As Boolean
            If TypeName(value) = CStr(GetResourceString(40530)) Then
                isError = value = -2146826281 Or value = -2146826246 Or value = -2146826259 Or value = -2146826288 Or value = -2146826252 Or value = -2146826265 Or value = -2146826273
            Else
                isError = False
            End If
            If isError Then Return Nothing

            If toNumber Then
                ' Only values whose type name matches the resource string are parsed. This uses
                ' the same clean, prefix and strip steps as the keepFormat route, but any prefix
                ' found is dropped.
                If TypeName(value) = CStr(GetResourceString(11418)) Then
                    text = ExcelTools.ExcelHelper.ExcelApp.WorksheetFunction.Clean(CStr(value))
                    text = Trim(text)
                    If text <> "" Then
                        prefix = Mid(text, 1, 1)
                        If CStr(GetResourceString(40514)).Contains(prefix) Then
                            text = Strings.Right(text, Len(text) - 1)
                        Else
                            prefix = ""
                        End If

                        If IsNumeric(text) Then
                            text = Replace(text, CStr(GetResourceString(12516)), "", 1, -1, CompareMethod.Binary)
                            result = Val(text)
                        End If
                    End If
                End If
            Else
                If IsNumeric(value) OrElse IsDate(value) Then
                    ' Numbers and dates get the resource string put in front unless they already
                    ' start with it, so converting twice adds it only once.
                    If Strings.Left(CStr(value), 1) <> CStr(GetResourceString(19512)) Then
                        result = GetResourceString(19512) & value
                    End If
                End If
            End If

        Catch ex As Exception
            ' On error the message is shown and result is returned as far as it was computed,
            ' which starts as the input value.
            ExcelTools.ExcelHelper.MsgErr()
        End Try

        Return result
    End Function

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If isLoading Then Exit Sub
        ' Stores a resource string when checked and "" when unchecked, which matches the
        ' empty-string test in Load.
        ExcelTools.ExcelHelper.WriteSetting(CStr(GetResourceString(40188)), CStr(IIf(CheckBox1.Checked, GetResourceString(7694), "")))
    End Sub

    Private Sub chkBLMY_CheckedChanged(sender As Object, e As EventArgs) Handles chkBLMY.CheckedChanged
        If isLoading Then Exit Sub
        ExcelTools.ExcelHelper.WriteSetting(CStr(GetResourceString(40206)), CStr(IIf(chkBLMY.Checked, GetResourceString(7694), "")))
    End Sub
End Class
