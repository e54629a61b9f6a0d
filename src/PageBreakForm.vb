' Inserts horizontal page breaks into the active Excel worksheet, either at a fixed row interval
' or wherever the value in a chosen column changes, and can also reset all manual breaks. Load
' sets default values from the sheet's used range and its column list, then clears isrOK so that
' later edits to the limit or the column select the matching mode radio button. The insert handler
' reads the row range, the mode and the column from the form controls and adds the breaks with
' screen updating turned off.
Imports Microsoft.Office.Interop.Excel
Imports ExcelTools

Public Class PageBreakForm

    ''' <summary>
    ''' Stays True while Load fills the controls, so setting the column's SelectedIndex there does
    ''' not switch the mode; Load sets it False only if every step succeeds.
    ''' </summary>
    Dim isrOK As Boolean = True

    Private Sub PageBreakForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim RowCount As Integer
        Dim ColumnNames As String()
        Try
            Me.Owner = ExcelHelper.GetOwnerForm(Me)

            Dim mWS = CType(ExcelHelper.ExcelApp.ActiveSheet, Worksheet)

            ' Last used row is the row count plus the first used row minus one, so a used range
            ' starting at row 3 with 10 rows gives 12.
            RowCount = CInt(mWS.UsedRange.Rows.Count + mWS.UsedRange.Rows(1).Row - 1)
            Me.IntervalNumeric.Value = RowCount
            ColumnNames = ExcelHelper.GetColumnNames(True).Split(","c)
            Me.cCOL.Items.AddRange(ColumnNames)
            Me.cCOL.SelectedIndex = 0
            Me.cCOL.IntegralHeight = False
            Me.cCOL.MaxDropDownItems = 12

            Me.isrOK = False
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub cCOL_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cCOL.SelectedIndexChanged
        ' Choosing a column after loading selects the change-of-value mode.
        If (Me.isrOK = False) Then Me.RadioButton2.Checked = True
    End Sub

    Private Sub LimitNumeric_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LimitNumeric.ValueChanged
        ' Editing the interval after loading selects the fixed-interval mode.
        If (Me.isrOK = False) Then Me.RadioButton1.Checked = True
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            DirectCast(ExcelHelper.ExcelApp.ActiveSheet, Worksheet).ResetAllPageBreaks()
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

    '插入分页符
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Rowh As Integer
        Dim Colm As Integer
        Dim i As Integer
        Dim MyWorksheet As Worksheet
        Dim Rowa As Integer
        Dim NextRow As Integer
        Dim PrevValue As Object = Nothing
        Dim CurValue As Object = Nothing
        Try
            Dim mWS = CType(ExcelHelper.ExcelApp.ActiveSheet, Worksheet)
            Rowh = CInt(Me.StartNumeric.Value)
            Colm = CInt(Me.IntervalNumeric.Value)
            ' The two bounds are swapped if they were entered in reverse, so both loops always run
            ' from the smaller row to the larger.
            If Colm < Rowh Then
                Rowh = CInt(Me.IntervalNumeric.Value)
                Colm = CInt(Me.StartNumeric.Value)
            End If
            Dim InColA As Integer = CInt(Me.LimitNumeric.Value)
            i = ExcelHelper.ParseColumnIndex(Me.cCOL.Text)

            ExcelHelper.ExcelApp.ScreenUpdating = False
            MyWorksheet = mWS
            If Me.RadioButton1.Checked Then
                ' With start 1, end 20 and interval 5, breaks go above rows 6, 11 and 16; any row
                ' at or below 1 is skipped.
                For Rowa = Rowh + InColA To Colm Step InColA
                    If (Rowa > 1) Then MyWorksheet.HPageBreaks.Add(MyWorksheet.Cells(Rowa, 1))
                Next
            Else
                PrevValue = MyWorksheet.Cells(Rowh, i).Value
                CurValue = Nothing
                For NextRow = Rowh + 1 To Colm
                    CurValue = MyWorksheet.Cells(NextRow, i).Value
                    ' AndAlso runs the value comparison only when the type names match, so text is
                    ' never compared with a number. If the column reads A, A, B, B, A from the
                    ' start row, breaks go above the third and fifth rows.
                    If Not (TypeName(CurValue) = TypeName(PrevValue) AndAlso CurValue = PrevValue) Then
                        MyWorksheet.HPageBreaks.Add(MyWorksheet.Cells(NextRow, 1))
                        PrevValue = CurValue
                    End If
                Next
            End If
            MyWorksheet = Nothing

            ExcelHelper.ExcelApp.ScreenUpdating = True
            MsgBox("分割完毕,分拆后的文件放在拆分的目录下。", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "金蝶PPT")
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
