' Saves the chosen tab index as a setting on each tab change and, on the second tab, fills the
' range box from the current region around the Excel selection, keeping that range in
' _selectedRange.
Imports Microsoft.Office.Interop
Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form

    Private Sub ApplyToSelection(ByVal a As System.Object, ByVal b As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Try
            ' Nothing happens while _initialized is True.
            If _initialized = False Then
                ExcelTools.ExcelHelper.WriteSetting("请选择线条所在的单元格", CStr(TabControl1.SelectedIndex))
                If TabControl1.SelectedIndex = 1 Then
                    If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count > 0 Then
                        If TypeName(ExcelTools.ExcelHelper.ExcelApp.Selection) = "" Then
                            If ExcelTools.ExcelHelper.ExcelApp.Selection.CurrentRegion(1).Columns.Count > 0 Then
                                _selectedRange = CType(ExcelTools.ExcelHelper.ExcelApp.Selection.CurrentRegion(1), Excel.Range)
                                ' Relative A1 address with no dollar signs, e.g. B2:D10.
                                RangeTextBox.Text = _selectedRange.Address(False, False, Excel.XlReferenceStyle.xlA1)
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any failure in the Excel calls or the cast ends here.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
