' Handles tab changes on the form and runs the action chosen by the current tab. When the tab
' changes, Label9 is shown or hidden, the tab index is saved as a setting, and on tab 3 a range
' taken from the current Excel selection is stored in _selectedRange with its address shown in
' PX_QY. The run button calls one routine per tab index, 0 to 8. CopyMergedRangesToSheet gives
' every cell of each listed range the value of the range's top-left cell and returns how many
' ranges it filled.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Management
Imports ExcelTools
Partial Public Class ToolboxForm15
    Inherits System.Windows.Forms.Form

    Private _selectedRange As Range
    Friend WithEvents Label9 As System.Windows.Forms.Label

    ''' <summary>
    ''' Tabs 4 and above hide Label9. The index is saved and the selection captured only while
    ''' _cachedValue is False.
    ''' </summary>
    Private Sub OnApplyClick(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        Try
            If TabControl1.SelectedIndex >= 4 Then
                Label9.Visible = False
            Else
                Label9.Visible = True
            End If
            If _cachedValue = False Then
                ExcelHelper.WriteSetting(CStr(BoxInt(41506)), CStr(TabControl1.SelectedIndex))
                If TabControl1.SelectedIndex = 3 Then
                    If ExcelHelper.ExcelApp.Workbooks.Count > 0 Then
                        If TypeName(ExcelHelper.ExcelApp.Selection) = ResourceStrings.StringTable.GetString(3388) Then
                            ' The selection is captured only when this chain of three property
                            ' reads, starting from the first item of the selection, returns 0.
                            If CallByName(CallByName(CallByName(ExcelHelper.ExcelApp.Selection, ResourceStrings.StringTable.GetString(110224), CallType.Get, 1), ResourceStrings.StringTable.GetString(52538), CallType.Get), CStr(BoxInt(35678)), CallType.Get) = 0 Then
                                _selectedRange = CType(CallByName(ExcelHelper.ExcelApp.Selection, CStr(BoxInt(110224)), CallType.Get, 1), Range)
                                PX_QY.Text = _selectedRange.Address(False, False, XlReferenceStyle.xlA1)
                            End If
                        End If
                    End If
                End If
            End If
        Catch ee As Exception
            ' Any exception is reported through MsgErr and then swallowed, so the tab change
            ' itself still happens.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' Each index is tested separately, so exactly one routine runs for tabs 0 to 8, and any other
    ''' index does nothing.
    ''' </summary>
    Private Sub RunButton_Click(sender As Object, e As EventArgs) Handles Command1.Click
        If TabControl1.SelectedIndex = 0 Then
            MergeSelectedRanges()
        End If
        If TabControl1.SelectedIndex = 1 Then
            RunTabPage1()
        End If
        If TabControl1.SelectedIndex = 2 Then
            RunTabPage2()
        End If
        If TabControl1.SelectedIndex = 3 Then
            RunTabPage3()
        End If
        If TabControl1.SelectedIndex = 4 Then
            RunTabPage4()
        End If
        If TabControl1.SelectedIndex = 5 Then
            合并单元格填充值()
        End If
        If TabControl1.SelectedIndex = 6 Then
            汇编打印表格添加换页符_Click()
        End If
        If TabControl1.SelectedIndex = 7 Then
            AutoFitSelectedRows()
        End If
        If TabControl1.SelectedIndex = 8 Then
            合并单元格编写序号()
        End If
    End Sub

    ''' <summary>
    ''' Takes a worksheet and a list of range addresses on it. If onlyMatchingType is True, a range
    ''' is skipped unless its first cell's value has the type name being compared against. Blank
    ''' first cells are always skipped. If an exception is caught, the function returns 0.
    ''' </summary>
    Private Function CopyMergedRangesToSheet(ByRef a As Worksheet, ByRef b As List(Of String), ByVal onlyMatchingType As Boolean) As Integer
        Dim q As Integer = 0
        Try
            ExcelHelper.ExcelApp.ScreenUpdating = False
            Dim c As Range = Nothing
            Dim firstCell As Range = Nothing
            Dim s As Object = Nothing
            Dim rowCount As Integer = 0
            Dim columnCount As Integer = 0
            If ExcelHelper.IsDirty Then
                ' Clears the filter first so that the full sheet is copied, including hidden rows.
                If a.FilterMode Then
                    a.ShowAllData()
                End If
                ' The temporary sheet keeps a copy of the sheet's formatting. After the values
                ' have been written, that formatting is pasted back onto the original sheet.
                Dim tempSheet As Worksheet = CType(CType(a.Parent, Workbook).Worksheets.Add(), Worksheet)
                a.Cells.Copy()
                tempSheet.Cells.PasteSpecial(XlPasteType.xlPasteFormats)
                For Each m As String In b
                    c = a.Range(m)
                    s = CallByName(c.Cells(1), ResourceStrings.StringTable.GetString(10206), CallType.Get)
                    If s IsNot Nothing Then
                        If Not onlyMatchingType OrElse TypeName(s) = CStr(BoxInt(11418)) Then
                            c.UnMerge()
                            ' Assigning one value to a multi-cell Range writes that value into
                            ' every cell of the range.
                            c.Value = s
                            q = q + 1
                        End If
                    End If
                Next
                tempSheet.Cells.Copy()
                a.Cells.PasteSpecial(XlPasteType.xlPasteFormats)
                ' Turning alerts off stops Excel from asking for confirmation before the temporary
                ' sheet is deleted.
                ExcelHelper.ExcelApp.DisplayAlerts = False
                tempSheet.Delete()
                ExcelHelper.ExcelApp.DisplayAlerts = True
                ExcelHelper.ExcelApp.CutCopyMode = False
            Else
                For Each m As String In b
                    c = a.Range(m)
                    firstCell = CType(c.Cells(1), Range)
                    s = firstCell.Value
                    If s IsNot Nothing Then
                        If Not onlyMatchingType OrElse TypeName(s) = CStr(BoxInt(11418)) Then
                            rowCount = c.Rows.Count
                            columnCount = c.Columns.Count
                            firstCell.Copy()
                            ' For B2:D4, rowCount and columnCount are both 3. The first paste
                            ' fills B3:B4 and the second fills C2:D4, so every cell except B2 is
                            ' covered. A single cell needs no paste but is still counted.
                            If rowCount > 1 Then
                                a.Range(c.Cells(2, 1), c.Cells(rowCount, 1)).PasteSpecial(XlPasteType.xlPasteValuesAndNumberFormats)
                            End If
                            If columnCount > 1 Then
                                a.Range(c.Cells(1, 2), c.Cells(rowCount, columnCount)).PasteSpecial(XlPasteType.xlPasteValuesAndNumberFormats)
                            End If
                            q = q + 1
                        End If
                    End If
                Next
            End If
            ExcelHelper.ExcelApp.ScreenUpdating = True
            Return q
        Catch ee As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Function

End Class
