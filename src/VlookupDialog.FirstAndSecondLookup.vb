' Each handler hides the form and asks for a range through Excel's InputBox. It reduces the pick
' to one column within its sheet's used range, stores it in a field and shows its address in a
' text box. It then restores the workbook and sheet that were active before the prompt and shows
' the form again. ExecuteFirstLookup fills _firstRange and txtR2; ExecuteSecondLookup fills
' _resultRange and txtR3. A cancel or rejected pick reshows the form and keeps the field's
' previous value.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class VlookupDialog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each field changes only after a pick passes every check in its handler; until then it keeps
    ''' its earlier value, or Nothing.
    ''' </summary>
    Dim _firstRange, _resultRange As Excel.Range

    Private Sub ExecuteFirstLookup(sender As Object, e As EventArgs)
        Dim SelObj As Object
        Dim Rng As Excel.Range
        Dim Mysheet As Excel.Worksheet
        Dim DataBook As Excel.Workbook
        Dim ShtTmp As Excel.Worksheet
        Try
            ' Hiding the form lets the user click cells in any sheet while the InputBox waits.
            Me.Hide()
            SelObj = Nothing
            Rng = Nothing
            ' The active sheet and workbook are captured before the prompt so they can be
            ' reactivated if the user navigates elsewhere while picking.
            Mysheet = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)
            DataBook = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook
            ' Type 8 makes InputBox return a Range; on cancel it returns False, which fails the
            ' TypeOf test below.
            SelObj = ExcelTools.ExcelHelper.ExcelApp.InputBox("请选择数据源列（整列）", "请选择数据源", , Me.Left, Me.Top, , , 8)
            If Not TypeOf SelObj Is Excel.Range Then
                Me.Show()
                Exit Sub
            End If

            Rng = CType(SelObj, Excel.Range)
            ShtTmp = CType(Rng.Parent, Excel.Worksheet)
            ' Only the first area of a multi-area selection is kept.
            Rng = Rng.Areas(1)
            If Rng.Columns.Count > 1 Then
                MsgBox("", MsgBoxStyle.Information, "请选择数据源")
                Me.Show()
                Exit Sub
            End If

            ' A one-row pick such as C5 widens to all of column C.
            If Rng.Rows.Count = 1 Then
                Rng = Rng.EntireColumn
            End If
            ' With a used range of A1:F200, column C becomes C1:C200; a column outside the used
            ' range gives Nothing.
            Rng = ExcelTools.ExcelHelper.ExcelApp.Intersect(Rng, ShtTmp.UsedRange)
            If Rng Is Nothing Then
                MsgBox("未选择范围", MsgBoxStyle.Information, "请选择数据源")
                Me.Show()
                Exit Sub
            End If

            _firstRange = Rng
            Me.txtR2.Text = _firstRange.Address(False, False)

            If Not ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook Is DataBook Then
                ' Activate is called through the _Workbook interface because the name also refers
                ' to an event on Workbook.
                CType(DataBook, Excel._Workbook).Activate()
            End If

            If Not Mysheet Is ExcelTools.ExcelHelper.ExcelApp.ActiveSheet Then
                CType(Mysheet, Excel._Worksheet).Activate()
            End If
            Me.Show()
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same steps as ExecuteFirstLookup, but stores into _resultRange and txtR3.
    ''' </summary>
    Private Sub ExecuteSecondLookup(sender As Object, e As EventArgs)
        Dim SelObj As Object
        Dim Rng As Excel.Range
        Dim Mysheet As Excel.Worksheet
        Dim DataBook As Excel.Workbook
        Dim ShtTmp As Excel.Worksheet
        Try
            Me.Hide()
            SelObj = Nothing
            Rng = Nothing
            Mysheet = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)
            DataBook = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook
            SelObj = ExcelTools.ExcelHelper.ExcelApp.InputBox("请选择数据源列（整列）", "请选择数据源", , Me.Left, Me.Top, , , 8)
            If Not TypeOf SelObj Is Excel.Range Then
                Me.Show()
                Exit Sub
            End If

            Rng = CType(SelObj, Excel.Range)
            ShtTmp = CType(Rng.Parent, Excel.Worksheet)
            Rng = Rng.Areas(1)
            If Rng.Columns.Count > 1 Then
                MsgBox("不支持此类情况", MsgBoxStyle.Information, "请选择数据源")
                Me.Show()
                Exit Sub
            End If

            If Rng.Rows.Count = 1 Then
                Rng = Rng.EntireColumn
            End If
            Rng = ExcelTools.ExcelHelper.ExcelApp.Intersect(Rng, ShtTmp.UsedRange)
            If Rng Is Nothing Then
                MsgBox("未选择范围", MsgBoxStyle.Information, "请选择数据源")
                Me.Show()
                Exit Sub
            End If

            _resultRange = Rng
            Me.txtR3.Text = _resultRange.Address(False, False)

            If Not ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook Is DataBook Then
                CType(DataBook, Excel._Workbook).Activate()
            End If

            If Not Mysheet Is ExcelTools.ExcelHelper.ExcelApp.ActiveSheet Then
                CType(Mysheet, Excel._Worksheet).Activate()
            End If
            Me.Show()
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
