' Breaks a workbook's external Excel links and then returns to the calling toolbox form. Frm must
' be set through Instance before Button2 is clicked. 转换外部引用 checks one cell's formula and,
' depending on LX, colours the cell, replaces the formula with its value, or does both.
Imports Microsoft.Office.Interop

Partial Public Class ExternalLinksForm
    ''' <summary>
    ''' The toolbox form to return to when this form closes.
    ''' </summary>
    Dim Frm As ExcelToolboxForm11

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Function Instance(ByRef Frm As ExcelToolboxForm11) As Object
        Me.Frm = Frm
    End Function

    Private Sub ExternalLinksForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
        ' When the checkbox is ticked, Frm is only activated; otherwise it is shown again.
        If Frm.chk_PLnotClosing.Checked = True Then
            Frm.Activate()
        Else
            Frm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Returns the formula cells inside dr, or Nothing when there are none or any call fails, since
    ''' SpecialCells raises an error when nothing matches.
    ''' </summary>
    Private Function SpecialRange(ByVal dr As Excel.Range) As Excel.Range
        Dim cf As Excel.Range = Nothing
        Try
            Dim w As Excel.Worksheet = CType(dr.Parent, Excel.Worksheet)
            ' SpecialCells on a single cell searches the whole sheet, so the sheet's last cell is
            ' added to keep the search to two cells.
            If ExcelTools.ExcelHelper.CountRangeCells(dr) = 1 Then
                dr = ExcelTools.ExcelHelper.ExcelApp.Union(dr, w.Cells(w.Rows.Count, w.Columns.Count))
            End If
            cf = dr.SpecialCells(Excel.XlCellType.xlCellTypeFormulas)
        Catch ex As Exception
        End Try
        Return cf
    End Function

    ''' <summary>
    ''' Exits unless the formula starts with "=" and contains "[". With QD False, "Z", "返回" and
    ''' "ROUND" must also all appear.
    ''' </summary>
    Public Sub 转换外部引用(ByVal R As Excel.Range, ByVal LX As Integer, ByVal QD As Boolean)
        Dim W As String = ""
        Dim ZYG As Integer
        Dim HNG As Integer
        Dim RZYG As Integer
        W = CStr(R.Formula)
        If Strings.Left(W, 1) <> "=" Then Exit Sub
        If QD Then
            If InStr(W, "[", CompareMethod.Binary) = 0 Then Exit Sub
        Else
            If InStr(W, "[", CompareMethod.Binary) = 0 Then Exit Sub
            ZYG = InStr(W, "Z", CompareMethod.Binary)
            HNG = InStr(W, "返回", CompareMethod.Binary)
            RZYG = InStr(W, "ROUND", CompareMethod.Binary)
            If (ZYG = 0 Or HNG = 0 Or RZYG = 0) Then Exit Sub
            ' For example, with ROUND at position 2 and the first Z at 9, the cell is skipped.
            If ZYG > RZYG Then Exit Sub
        End If
        ' LX 2 or 6 colours the cell; LX 6 or 7 replaces the formula with its converted value, or
        ' clears it when that value is an error or empty.
        If LX = 6 Or LX = 2 Then
            R.Interior.ColorIndex = 3
        End If
        If LX = 6 Or LX = 7 Then
            If Not ExcelToolbox.ToolboxModule.IsErrorValue(R.Value) And CStr(R.Value) <> "" Then
                R.Value = ExcelTools.ExcelHelper.ConvertValue(R.Value, True)
            Else
                R.Value = Nothing
            End If
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub
            Dim WBb As Excel.Workbook
            WBb = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook
            Dim LinkCount As Integer = 0
            Try
                ' LinkSources gives no array when there are no links, so reading Length fails and
                ' LinkCount stays 0.
                LinkCount = CInt(WBb.LinkSources(Excel.XlLinkType.xlLinkTypeExcelLinks).Length)
            Catch ex As Exception
            End Try
            If LinkCount = 0 Then
                MsgBox("未检测到外部链接！", MsgBoxStyle.Information)
                Exit Sub
            End If
            If MsgBox("下面将转换公式中的外部引用,是否继续？", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            For Each LX As Object In CType(WBb.LinkSources(Excel.XlLinkType.xlLinkTypeExcelLinks), Array)
                ' BreakLink replaces every formula that refers to this source with its current
                ' value.
                WBb.BreakLink(CStr(LX), Excel.XlLinkType.xlLinkTypeExcelLinks)
            Next
            Me.Close()
            MsgBox("转换完毕！", MsgBoxStyle.Information)
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ExcelTools.ExcelHelper.CloseForm(Me)
    End Sub

End Class
