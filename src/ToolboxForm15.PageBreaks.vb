' Splits merged cells on the active worksheet that are cut by a horizontal page break into two
' merged blocks: one ends on the last row before the break and the other starts on the break row.
' Both blocks receive the captured value and borders. A single click handler does all the work. It
' counts the page breaks and can optionally filter by the selected areas, which it collects as
' QYpos bounds. It then gathers each qualifying merge area with its break row in a dictionary,
' backs up the used range, rebuilds each area, and records the operation with the undo helper.
Imports Microsoft.Office
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Partial Public Class ToolboxForm15
    Inherits Form

    ''' <summary>
    ''' When KY_R2 is checked, only breaks and columns inside the current selection are considered;
    ''' otherwise every break is checked across all used columns. A merge area is split at most
    ''' once, at the first break in the enumeration that cuts it.
    ''' </summary>
    Private Sub 汇编打印表格添加换页符_Click()
        '声明变量
        Dim ActSheet As Worksheet
        Dim OnlySelection As Boolean
        Dim Sheet As Worksheet
        ' Horizontal page break count; if it stays 0 the run ends.
        Dim Hps As Integer
        Dim WindowMode As XlWindowView
        ' Row and column bounds of each selected area, filled only when KY_R2 is checked.
        Dim NewRanges As List(Of QYpos)
        Dim singlerange As QYpos
        Dim Sgh As Range
        Dim Area As Range
        Dim qshl As Integer
        Dim Xsh As Integer
        ' Maps a merge area's A1 address to the row of the break that cuts it; the key also stops
        ' the same area from being split twice.
        Dim NameList As Dictionary(Of String, Integer)
        Dim JH As Range
        Dim RS As Range
        Dim JHn As String
        Dim i As Integer
        Dim t As Integer
        Dim ybsz As Boolean
        Dim PageBreak As HPageBreak
        Dim NamelistName As String
        Dim j As Integer
        Dim xw As Object
        Dim qsh As Range
        ' Style and weight read from the four outer edges of the merge area before unmerging; 0
        ' means the edge is left untouched.
        Dim 上边线 As Integer
        Dim 上边线粗细 As Integer
        Dim 下边线 As Integer
        Dim 下边线粗细 As Integer
        Dim 左边线 As Integer
        Dim 左边线粗细 As Integer
        Dim 右边线 As Integer
        Dim 右边线粗细 As Integer
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub
            ActSheet = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Worksheet)
            OnlySelection = KY_R2.Checked
            Hps = 0
            Sheet = ActSheet
            If OnlySelection Then
                If TypeName(ExcelTools.ExcelHelper.ExcelApp.Selection) <> "" Then
                    MsgBox("", vbInformation, "提示")
                End If
            End If
            ' If reading HPageBreaks throws, the view switches to page-break preview with screen
            ' updating off, the breaks are counted, and the previous view is restored.
            Try
                Hps = Sheet.HPageBreaks.Count
            Catch ex As Exception
                Try
                    WindowMode = ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.View
                    ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
                    ' If the view is already page-break preview, no recount happens and Hps stays
                    ' 0.
                    If WindowMode <> XlWindowView.xlPageBreakPreview Then
                        ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.View = XlWindowView.xlPageBreakPreview
                        Hps = Sheet.HPageBreaks.Count
                        ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.View = WindowMode
                    End If
                    ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                Catch ex2 As Exception
                    ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                End Try
            End Try
            If Hps = 0 Then
                MsgBox("", vbInformation, "提示")
                Exit Sub
            End If
            ' Merging and unmerging need an unprotected sheet, so a protected sheet stops here
            ' before anything changes.
            If ActSheet.ProtectContents Then
                MsgBox("", vbInformation, "提示")
                Exit Sub
            End If
            ybsz = True
            NewRanges = New List(Of QYpos)
            singlerange = New QYpos
            If OnlySelection Then
                Sgh = ExcelTools.ExcelHelper.ExcelApp.Selection
                ' Clipping to UsedRange bounds whole-column selections; a selection entirely
                ' outside the used range ends the run silently.
                Sgh = ExcelTools.ExcelHelper.ExcelApp.Intersect(Sgh, Sheet.UsedRange)
                If Sgh Is Nothing Then Exit Sub
                For Each Area In Sgh.Areas
                    singlerange = New QYpos
                    singlerange.Left = Area.Cells(1).Column
                    singlerange.Top = Area.Cells(1).Row
                    ' Right comes from the last column of the area's first row, and Bottom from
                    ' the last row of its first column.
                    singlerange.Right = Area.Cells(1, Area.Columns.Count).Column
                    singlerange.Bottom = Area.Cells(Area.Rows.Count, 1).Row
                    NewRanges.Add(singlerange)
                Next
            End If
            ' qshl and Xsh are the first and last used columns; every break is scanned across this
            ' span.
            qshl = Sheet.UsedRange.Cells(1).Column
            Xsh = Sheet.UsedRange.Cells(1, Sheet.UsedRange.Columns.Count).Column
            NameList = New Dictionary(Of String, Integer)
            JH = Nothing
            RS = Nothing
            JHn = ""
            i = 0
            For Each PageBreak In Sheet.HPageBreaks
                ' Location.Row is the first row of the new page, so row i - 1 is the last row of
                ' the page before it.
                i = PageBreak.Location.Row
                If OnlySelection Then
                    ybsz = False
                    For Each singlerange In NewRanges
                        ' An area counts only if it holds both rows around the break. For a break
                        ' at row 10, rows 5 to 12 pass (5 ≤ 9 and 12 ≥ 10), while rows 10 to 12
                        ' fail because 10 > 9.
                        If singlerange.Top > i - 1 Then
                            Continue For
                        Else
                            If singlerange.Bottom < i Then
                                Continue For
                            Else
                                ybsz = True
                                Exit For
                            End If
                        End If
                    Next singlerange
                    If Not ybsz Then Continue For
                End If
                For t = qshl To Xsh
                    ' The column must lie between Left and Right of some selected area, which need
                    ' not be the area that matched the row.
                    If OnlySelection Then
                        ybsz = False
                        For Each singlerange In NewRanges
                            If singlerange.Left > t Then
                                Continue For
                            Else
                                If singlerange.Right < t Then
                                    Continue For
                                Else
                                    ybsz = True
                                    Exit For
                                End If
                            End If
                        Next singlerange
                        If Not ybsz Then Continue For
                    End If
                    JH = Sheet.Cells(i - 1, t)
                    If JH.MergeCells Then
                        RS = JH.MergeArea
                        JHn = RS.Address(, , XlReferenceStyle.xlA1)
                        ' For example, A8:C12 with a break at row 10 is reached from A9, B9 and C9
                        ' with the same address and stored once with the value 10. A merge area
                        ' that ends on row 9 fails the intersect test with row 10 and is ignored.
                        If Not NameList.Keys.Contains(JHn) Then
                            If ExcelTools.ExcelHelper.ExcelApp.Intersect(RS, Sheet.Cells(i, t)) IsNot Nothing Then
                                NameList(JHn) = i
                            End If
                        End If
                    End If
                Next
            Next
            If NameList.Keys.Count = 0 Then
                MsgBox(IIf(OnlySelection, "", "") & "没有找到合并单元格", vbInformation, "提示")
                Exit Sub
            End If
            j = 0
            xw = Nothing
            qsh = Nothing
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            ' The used range is backed up before any change so the later RecordOperation call can
            ' register the undo.
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(ActSheet.UsedRange, 0)
            下边线 = 0
            上边线 = 0
            左边线 = 0
            右边线 = 0
            下边线粗细 = 0
            上边线粗细 = 0
            左边线粗细 = 0
            右边线粗细 = 0
            Dim LineStyle1 As Border = Nothing
            For Each NamelistName In NameList.Keys
                JH = Sheet.Range(NamelistName)
                ' An edge whose value is not uniform yields DBNull; IIf maps it to 0, which later
                ' means do not set.
                LineStyle1 = JH.Borders(XlBordersIndex.xlEdgeBottom)
                下边线 = IIf(IsDBNull(LineStyle1.LineStyle), 0, LineStyle1.LineStyle)
                下边线粗细 = IIf(IsDBNull(LineStyle1.Weight), 0, LineStyle1.Weight)
                LineStyle1 = JH.Borders(XlBordersIndex.xlEdgeTop)
                上边线 = IIf(IsDBNull(LineStyle1.LineStyle), 0, LineStyle1.LineStyle)
                上边线粗细 = IIf(IsDBNull(LineStyle1.Weight), 0, LineStyle1.Weight)
                LineStyle1 = JH.Borders(XlBordersIndex.xlEdgeLeft)
                左边线 = IIf(IsDBNull(LineStyle1.LineStyle), 0, LineStyle1.LineStyle)
                左边线粗细 = IIf(IsDBNull(LineStyle1.Weight), 0, LineStyle1.Weight)
                LineStyle1 = JH.Borders(XlBordersIndex.xlEdgeRight)
                右边线 = IIf(IsDBNull(LineStyle1.LineStyle), 0, LineStyle1.LineStyle)
                右边线粗细 = IIf(IsDBNull(LineStyle1.Weight), 0, LineStyle1.Weight)
                j = NameList(NamelistName)
                ' The value is captured before unmerging, because afterwards only the top-left
                ' cell keeps it.
                xw = JH.Value
                JH.UnMerge()

                ' Upper block runs from the area's top-left cell down to row j - 1 across its full
                ' width; for A8:C12 with j = 10 this is A8:C9.
                qsh = Sheet.Range(JH.Cells(1), Sheet.Cells(j - 1, JH.Cells(1, JH.Columns.Count).Column))
                qsh.Merge()
                LineStyle1 = qsh.Borders(XlBordersIndex.xlEdgeTop)
                If 上边线 <> 0 Then LineStyle1.LineStyle = 上边线
                If 上边线粗细 <> 0 Then LineStyle1.Weight = 上边线粗细
                LineStyle1 = qsh.Borders(XlBordersIndex.xlEdgeBottom)
                If 下边线 <> 0 Then LineStyle1.LineStyle = 下边线
                If 下边线粗细 <> 0 Then LineStyle1.Weight = 下边线粗细
                ' Inside horizontal borders reuse the style and weight read from the original
                ' bottom edge.
                LineStyle1 = qsh.Borders(XlBordersIndex.xlInsideHorizontal)
                If 下边线 <> 0 Then LineStyle1.LineStyle = 下边线
                If 下边线粗细 <> 0 Then LineStyle1.Weight = 下边线粗细
                LineStyle1 = qsh.Borders(XlBordersIndex.xlEdgeLeft)
                If 左边线 <> 0 Then LineStyle1.LineStyle = 左边线
                If 左边线粗细 <> 0 Then LineStyle1.Weight = 左边线粗细
                LineStyle1 = qsh.Borders(XlBordersIndex.xlEdgeRight)
                If 右边线 <> 0 Then LineStyle1.LineStyle = 右边线
                If 右边线粗细 <> 0 Then LineStyle1.Weight = 右边线粗细
                If xw IsNot Nothing Then qsh.Value = xw

                ' Lower block runs from row j in the first column to the original bottom-right
                ' cell; for A8:C12 this is A10:C12. No top edge is set here, because the line at
                ' the break is the upper block's bottom edge.
                qsh = Sheet.Range(Sheet.Cells(j, JH.Cells(1).Column), JH.Cells(JH.Rows.Count, JH.Columns.Count))
                qsh.Merge()
                LineStyle1 = qsh.Borders(XlBordersIndex.xlEdgeBottom)
                If 下边线 <> 0 Then LineStyle1.LineStyle = 下边线
                If 下边线粗细 <> 0 Then LineStyle1.Weight = 下边线粗细
                LineStyle1 = qsh.Borders(XlBordersIndex.xlInsideHorizontal)
                If 下边线 <> 0 Then LineStyle1.LineStyle = 下边线
                If 下边线粗细 <> 0 Then LineStyle1.Weight = 下边线粗细
                LineStyle1 = qsh.Borders(XlBordersIndex.xlEdgeLeft)
                If 左边线 <> 0 Then LineStyle1.LineStyle = 左边线
                If 左边线粗细 <> 0 Then LineStyle1.Weight = 左边线粗细
                LineStyle1 = qsh.Borders(XlBordersIndex.xlEdgeRight)
                If 右边线 <> 0 Then LineStyle1.LineStyle = 右边线
                If 右边线粗细 <> 0 Then LineStyle1.Weight = 右边线粗细
                If xw IsNot Nothing Then qsh.Value = xw
            Next
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ' After the undo record, the form closes and the message reports how many merge areas
            ' were split.
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation("")
            Me.Close()
            MsgBox("" & NameList.Keys.Count, vbInformation, "提示")
            Sheet = Nothing
        Catch ex As Exception
            ' Any failure in the whole sequence goes to the shared error display.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
