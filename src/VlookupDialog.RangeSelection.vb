' Lets the user pick worksheet ranges for the lookup dialog, either from the current Excel
' selection or from an Excel range prompt. The chosen header range goes to _headerRange and TxtR1,
' and the chosen source range goes to _sourceRange, TVR and the N1/N2 column counts. Both prompts
' hide the dialog while the user picks in the workbook and show it again afterwards. A stored
' setting keeps a tab value between openings.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class VlookupDialog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleared when CaptureSelection finishes; while it is False, ShowTabStatus writes the tab
    ''' value to settings.
    ''' </summary>
    Dim 是否点击标识 As Boolean
    Private _headerRange As Excel.Range
    Private _sourceRange As Excel.Range

    ''' <summary>
    ''' Passing True disables the input groups and Button1 and shows the progress bar; the default
    ''' False restores the idle state.
    ''' </summary>
    Private Sub SetControlsEnabled(Optional fa As Boolean = False)
        GroupBox1.Enabled = Not fa
        TabControl1.Enabled = Not fa
        GroupBox3.Enabled = Not fa
        ProgressBar1.Visible = fa
        Button1.Enabled = Not fa
    End Sub

    Private Sub ShowTabStatus(sender As Object, e As EventArgs)
        If Not 是否点击标识 Then
            ExcelTools.ExcelHelper.WriteSetting(CStr(GetResourceByIndex(30990)), CStr(TabControl1.TabIndex))
        End If
    End Sub

    Private Sub CaptureSelection(sender As Object, e As EventArgs)
        Try
            Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
            Dim 目标数据区域 As Excel.Range = Nothing
            ' Only a selection whose type name matches resource 3388 is used, and only its first
            ' area becomes the header, so other selection types leave TxtR1 unchanged.
            If TypeName(ExcelTools.ExcelHelper.ExcelApp.Selection) = CStr(GetResourceByIndex(3388)) Then
                目标数据区域 = CType(ExcelTools.ExcelHelper.ExcelApp.Selection, Excel.Range)
                _headerRange = 目标数据区域.Areas(1)
                TxtR1.Text = _headerRange.Address(False, False, Excel.XlReferenceStyle.xlA1)
            End If
            ' Val turns a missing or non-numeric stored setting into 0.
            TabControl1.TabIndex = CInt(Val(ExcelTools.ExcelHelper.ReadSetting(CStr(GetResourceByIndex(30990)))))
            是否点击标识 = False
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub CloseForm(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub RunLookup2(sender As Object, e As EventArgs)
        Try
            ' The dialog hides so the user can click cells in the workbook, and each validation
            ' exit below shows it again.
            Me.Hide()
            Dim elect As Excel.Worksheet = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)
            Dim appToCheck31124 As Excel.Workbook = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook
            Dim temp32RangeIsC As Object = Nothing
            Dim range2getColumnCount As Excel.Range = Nothing

            ' InputBox type 8 asks Excel for a cell reference, so a cancelled prompt fails the
            ' type-name check and only re-shows the dialog.
            temp32RangeIsC = ExcelTools.ExcelHelper.ExcelApp.InputBox(ResourceLoader.StringResources.GetString(31026), ResourceLoader.StringResources.GetString(3290), , Me.Left, Me.Top, , , 8)

            If TypeName(temp32RangeIsC) = CStr(GetResourceByIndex(3388)) Then
                range2getColumnCount = CType(CallByName(temp32RangeIsC, ResourceLoader.StringResources.GetString(31066), CallType.Get, 1), Excel.Range)
                Dim parentSheet As Excel.Worksheet = CType(range2getColumnCount.Parent, Excel.Worksheet)

                ' The range as picked, and again once trimmed below, needs at least two rows
                ' and two columns.
                If range2getColumnCount.Rows.Count < 2 OrElse range2getColumnCount.Columns.Count < 2 Then
                    MsgBox(ResourceLoader.StringResources.GetString(31080), MsgBoxStyle.Information, GetResourceByIndex(3290))
                    Me.Show()
                    Return
                End If

                ' Trims the pick to the sheet's used area, and Intersect gives Nothing when they
                ' don't overlap. For example, A1:D10 with a used range of A1:C5 becomes A1:C5,
                ' which has 5 rows and 3 columns and so passes.
                range2getColumnCount = ExcelTools.ExcelHelper.ExcelApp.Intersect(range2getColumnCount, parentSheet.UsedRange)

                If range2getColumnCount Is Nothing Then
                    MsgBox(ResourceLoader.StringResources.GetString(31124), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    Me.Show()
                    Return
                End If

                If range2getColumnCount.Rows.Count < 2 OrElse range2getColumnCount.Columns.Count < 2 Then
                    MsgBox(ResourceLoader.StringResources.GetString(31080), MsgBoxStyle.Information, GetResourceByIndex(3290))
                    Me.Show()
                    Return
                End If

                _sourceRange = range2getColumnCount
                TVR.Text = _sourceRange.Address(False, False, Excel.XlReferenceStyle.xlA1)
                ' Both numeric boxes start at the column count, so in that example they are both
                ' 3.
                N1.Value = range2getColumnCount.Columns.Count
                N2.Value = range2getColumnCount.Columns.Count

                ' Picking cells may change the active workbook or sheet, so the ones that were
                ' active before the prompt are activated again.
                If Not ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.Equals(appToCheck31124) Then
                    CType(appToCheck31124, Excel._Workbook).Activate()
                End If
                If Not elect.Equals(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet) Then
                    CType(elect, Excel._Worksheet).Activate()
                End If

                Me.Show()
            Else
                Me.Show()
            End If

        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub PromptForRange(sender As Object, e As EventArgs)
        Try
            Me.Hide()
            Dim TEMP As Object = Nothing
            TEMP = ExcelTools.ExcelHelper.ExcelApp.InputBox(CStr(GetResourceByIndex(31162)), GetResourceByIndex(3290), , Me.Left, Me.Top, , , 8)
            ' Unlike RunLookup2, the header pick is not size-checked or trimmed to the used range.
            If TypeName(TEMP) <> ResourceLoader.StringResources.GetString(3388) Then
                Me.Show()
                Return
            End If
            _headerRange = CType(CallByName(TEMP, CStr(GetResourceByIndex(31066)), CallType.Get, 1), Excel.Range)
            TxtR1.Text = _headerRange.Address(False, False, Excel.XlReferenceStyle.xlA1)
            Me.Show()
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
