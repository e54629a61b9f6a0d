' Lets the user pick a cell in Excel, records its relative address in ListBox1, and copies a
' number format onto it from a header-marked column; FindTextInFormula separately extracts a cell
' reference from a formula and compares it with a given address. The form is hidden while Excel's
' range picker is open and shown again on every exit path.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ToolboxForm18
    Inherits Form

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim selection As Object, address As String, curSht As Excel.Worksheet, i As Integer, Erow As Integer, rg As Excel.Range
        Dim srcwbk As Excel.Workbook
        Try
            If ListBox1.Items.Count >= NumericUpDown1.Value Then
                MsgBox("指定的工作表序号过大！", MsgBoxStyle.Information, "无表格")
                Exit Sub
            End If
            selection = Nothing
            address = ""
            rg = Nothing
            Me.Hide()
            ' Type 8 makes Excel's InputBox return a Range object.
            selection = ExcelTools.ExcelHelper.ExcelApp.InputBox("请选择工作表", "选择工作表", address, , , , , 8)
            If TypeName(selection) <> "" Then
                Me.Show()
                Exit Sub
            End If
            rg = CType(selection, Excel.Range)
            ' Only the top-left cell of the picked range is used from here on.
            rg = rg.Cells(1)
            curSht = rg.Parent
            If CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet).Name <> curSht.Name Then
                curSht.Activate()
            End If
            ' A relative address such as "B3" is stored, and duplicates are skipped.
            address = rg.Address(False, False)
            If Not ListBox1.Items.Contains(address) Then
                ListBox1.Items.Add(address)
            End If
            Try
                srcwbk = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook
                ' Errors in this block are swallowed, so UpdateWorkbookSheetProperty and Show
                ' still run.
                If ExcelTools.ExcelHelper.HasSheet(srcwbk, "") Then
                    curSht = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.Worksheets("")
                    Erow = ExcelTools.ExcelHelper.GetLastColumn(curSht)
                    For i = 1 To Erow
                        ' Scans row 1 up to the last used column; the matching column's row-2
                        ' number format is copied to the chosen cell.
                        If Trim(CStr(curSht.Cells(1, i).Formula)) = "填写注意事项(不用列印):" Then
                            If curSht.Cells(2, i).NumberFormatLocal IsNot Nothing Then
                                rg.NumberFormatLocal = curSht.Cells(2, i).NumberFormatLocal
                            End If
                        End If
                    Next
                End If
            Catch ex As Exception
            End Try
            UpdateWorkbookSheetProperty()
            Me.Show()
        Catch ex As Exception
            If Err.Number <> 0 Then
                Me.Show()
                ' Error 424 only shows the form again, without a message.
                If Err.Number <> 424 Then
                    ExcelTools.ExcelHelper.MsgErr()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the extracted reference, normalised to a relative address, equals
    ''' text.
    ''' </summary>
    Private Function FindTextInFormula(ByRef cell As Excel.Range, ByVal text As String) As Boolean
        Dim formula As String, found As Boolean
        Dim pos As Integer, sheet As Excel.Worksheet
        found = False
        formula = CStr(cell.Formula)
        sheet = cell.Parent
        If formula = "" Then Return found
        formula = UCase(formula)
        pos = InStr(formula, "'", CompareMethod.Binary)
        ' Keeps the text after the first apostrophe; with none, pos is 0 and the whole string
        ' stays. For "=F('A1,2)", pos is 4 and 9-4-1+1 = 5 characters "A1,2)" remain, giving "A1"
        ' below.
        formula = Strings.Right(formula, Len(formula) - pos - Len("'") + 1)
        pos = InStr(formula, ",", CompareMethod.Binary)
        If pos <= 0 Then Return found
        formula = Strings.Left(formula, pos - 1)
        If Not IsValidRangeAddress(formula) Then Return found
        formula = sheet.Range(formula).Address(False, False)
        If formula <> text Then Return found
        found = True
        Return found
    End Function

End Class
