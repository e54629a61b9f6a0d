' Moves one worksheet column left or right by cutting it and inserting it at a new position, on
' the active sheet, the selected sheets or every worksheet depending on Combo1. Before the cut,
' merged cells in that column are unmerged and their addresses recorded, and if Check1 is ticked
' they are merged again afterwards. RightL finds the rightmost column holding any value, and
' SetBusyState disables the input controls while work runs.
Imports Microsoft.Office.Interop
Partial Public Class ToolboxForm32
    Inherits System.Windows.Forms.Form
    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        _isClosing = True
    End Sub
    ''' <summary>
    ''' Calling it with no argument restores the idle state; the progress bar is visible only while
    ''' busy.
    ''' </summary>
    Private Sub SetBusyState(Optional ByVal busy As Boolean = False)
        TabControl1.Enabled = Not busy
        GroupBox1.Enabled = Not busy
        GroupBox2.Enabled = Not busy
        ProgressBar1.Visible = busy
        ZDY_Button2.Enabled = Not busy
    End Sub

    Public Sub MoveAction(ByRef I As Integer, ByRef WY As Integer)
        Dim xlApp As Excel.Application
        Dim ws As Excel.Worksheet
        Dim n As Integer
        Dim count As Integer
        xlApp = ExcelTools.ExcelHelper.ExcelApp
        If Combo1.SelectedIndex = 0 Then
            ws = xlApp.ActiveSheet
            CMove(ws, I + 1, WY)
        End If
        If Combo1.SelectedIndex = 1 Then
            count = xlApp.ActiveWindow.SelectedSheets.Count
            For n = 1 To count
                ws = xlApp.ActiveWindow.SelectedSheets(n)
                CMove(ws, I + 1, WY)
            Next
        End If
        If Combo1.SelectedIndex = 2 Then
            count = xlApp.Worksheets.Count
            For n = 1 To count
                ws = xlApp.Worksheets(n)
                CMove(ws, I + 1, WY)
            Next
        End If
        '最后清理
        xlApp = Nothing
    End Sub
    Public Sub CMove(ByRef SH As Excel.Worksheet, ByRef WZ As Integer, ByRef FX As Integer)
        ' Index 0 is never used. Each found address goes into the last slot and the array then
        ' grows by one, so entries occupy 1 to UBound - 1.
        Dim ArrayX(1) As String
        Dim sheet As Excel.Worksheet
        Dim lastRow As Integer
        Dim i As Integer
        Dim d1 As Excel.Range
        Dim s As Excel.Range
        sheet = SH
        ' The used range may not start at row 1: rows 3 to 10 give 8 + 3 - 1 = 10, so the scan
        ' covers rows 1 to 10.
        lastRow = CInt(sheet.UsedRange.Rows.Count + sheet.UsedRange.Rows(1).Row - 1)
        For i = 1 To lastRow
            d1 = sheet.Cells(i, WZ)
            s = d1.MergeArea
            ' The addresses differ only when the cell lies in a merge of more than one cell.
            ' Unmerging at the first row reached means the area's lower rows then compare equal,
            ' so each area is recorded once.
            If s.Address(, , Excel.XlReferenceStyle.xlA1) <> d1.Address(, , Excel.XlReferenceStyle.xlA1) Then
                s.UnMerge()
                ArrayX(UBound(ArrayX)) = s.Address(, , Excel.XlReferenceStyle.xlA1)
                ReDim Preserve ArrayX(UBound(ArrayX) + 1)
            End If
        Next
        ' Alerts stay off through the move and the re-merge, and are turned back on after
        ' them.
        ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = False
        sheet.Columns(WZ).Cut()
        ' Moving right inserts one column further on, since the cut column still occupies its
        ' place until the insert.
        If FX > 0 Then
            sheet.Columns(WZ + FX + 1).Insert()
        Else
            ' Moving left inserts directly at the target: WZ = 5 and FX = -2 insert before column
            ' 3.
            sheet.Columns(WZ + FX).Insert()
        End If
        If Check1.CheckState = CheckState.Checked Then
            ' Merges are redone at the addresses recorded before the move. With no merges
            ' found, UBound is 1 and this loop is skipped.
            For i = 1 To UBound(ArrayX) - 1
                sheet.Range(ArrayX(i)).Merge()
            Next
        End If
        sheet = Nothing
        ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
    End Sub
    Public Function RightL(Optional ByRef SH As Excel.Worksheet = Nothing) As Integer
        Dim col As Integer
        Dim sh1 As Excel.Worksheet
        Dim lastCol As Integer
        Dim lastRow As Integer
        RightL = 0
        If SH Is Nothing Then
            ' Because SH is ByRef, a Nothing argument is replaced with the active sheet for the
            ' caller as well.
            SH = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
        End If
        sh1 = SH
        ' The last cell of the used range gives its bottom-right corner, so lastRow is an absolute
        ' row number.
        lastCol = CInt(sh1.UsedRange.Cells(sh1.UsedRange.Cells.Count).Column)
        lastRow = CInt(sh1.UsedRange.Cells(sh1.UsedRange.Cells.Count).Row)
        col = lastCol
        ' Columns are checked from right to left, counting values in rows 1 to lastRow, and the
        ' first non-empty one is returned. The result stays 0 if none is found.
        Do While col >= 1
            If ExcelTools.ExcelHelper.ExcelApp.WorksheetFunction.CountA(sh1.Range(sh1.Cells(1, col), sh1.Cells(lastRow, col))) <> 0 Then
                RightL = col
                Exit Do
            End If
            col = col + -1
        Loop
        sh1 = Nothing
    End Function
    Private Sub HandleStartupCheck(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Once _isLoaded is set this returns at once. Until then, the selected tab index is saved
        ' as a setting under a key taken from the string table.
        If _isLoaded Then Exit Sub
        ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(425148), CStr(TabControl1.SelectedIndex))
    End Sub

End Class
