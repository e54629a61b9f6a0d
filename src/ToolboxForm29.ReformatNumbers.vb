' Applies a number format to the cells of the active sheet's used range, or to its overlap with
' the selection, and writes each cell's value back. It first checks for an open workbook, a
' non-empty editable range and, for one option, a confirmation. It then builds a format string
' from the form's options and copies every area's values into 2-D arrays. Next it backs up the
' range for undo and walks the arrays, formatting each cell whose value is present, not an error
' and still non-null after EvaluateFormula. Screen updating stays off during the loop and is
' restored at the end, or early if the form closes mid-run.
Imports Microsoft.Office.Interop

Partial Public Class ToolboxForm29
    Inherits System.Windows.Forms.Form

    Private Sub ExportButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim columnOffset As Integer
        Dim keepDecimals As Boolean
        Dim decimalCount As Integer
        Dim formatText As String
        Dim processedCells As List(Of String)
        Dim app As Excel.Application
        Dim blocks As List(Of Object(,))
        Dim cell As Excel.Range
        Dim counter As Integer
        Dim cellValue As Object
        Dim shouldFormat As Boolean
        Dim singleBlock As Object(,)
        Dim areaBlock As Object(,)
        Dim block As Object(,)
        Dim valueText As String
        Dim decimalPlaces As Integer
        Dim cellAddress As String
        Dim targetRange As Excel.Range

        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox(GetStringResource(28956), MsgBoxStyle.Information, GetStringResource(3290))
                Exit Sub
            End If

            ' The used range is the default target; it is narrowed to the selection below only
            ' when AllRowsRadio is checked.
            targetRange = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet).UsedRange

            ' The selection's type name must equal a resource string before the selection is cast
            ' to a Range and intersected.
            If AllRowsRadio.Checked AndAlso TypeName(ExcelTools.ExcelHelper.ExcelApp.Selection) <> GetStringResource(3388) Then
                MsgBox(GetStringResource(28988), MsgBoxStyle.Information, GetStringResource(3290))
                Exit Sub
            End If

            If AllRowsRadio.Checked Then
                targetRange = ExcelTools.ExcelHelper.ExcelApp.Intersect(targetRange, CType(ExcelTools.ExcelHelper.ExcelApp.Selection, Excel.Range))
            End If

            ' Intersect yields Nothing when the selection and used range do not overlap; the
            ' second test rejects a range whose address equals a resource value and whose value is
            ' Nothing.
            If targetRange Is Nothing OrElse (targetRange.Address = GetStringResource(29028) AndAlso targetRange.Value Is Nothing) Then
                MsgBox(GetStringResource(29040), MsgBoxStyle.Information, GetStringResource(3290))
                Exit Sub
            End If

            If Not targetRange.AllowEdit Then
                MsgBox(GetStringResource(29080), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If

            If RangeOptionTwo.Checked Then
                If MsgBox(GetStringResource(29114), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, ResourceLoader.StringResources.GetString(3290)) <> MsgBoxResult.Yes Then
                    Exit Sub
                End If
            End If

            ' The offset is 1 when FirstRowRadio is unchecked, and it shifts the column used to
            ' locate each cell when formatting.
            columnOffset = CInt(IIf(FirstRowRadio.Checked, 0, 1))
            keepDecimals = RadioButton1.Checked
            ' Val takes the leading number of the text, so non-numeric text gives 0 and no decimal
            ' part is appended below.
            decimalCount = CInt(Val(SheetComboBox.Text))

            formatText = ""
            If IncludeFormulaCheck.Checked Then
                formatText = ResourceLoader.StringResources.GetString(16266)
            Else
                formatText = ResourceLoader.StringResources.GetString(11050)
            End If

            ' With decimalCount 3, for example, the format becomes the base string, then resource
            ' 29170, then resource 11050 three times, then resource 29176.
            If Not keepDecimals Then
                If decimalCount > 0 Then
                    formatText = formatText & GetStringResource(29170) & StrDup(decimalCount, ResourceLoader.StringResources.GetString(11050))
                End If
                formatText = formatText & GetStringResource(29176)
            End If

            processedCells = New List(Of String)
            app = ExcelTools.ExcelHelper.ExcelApp
            blocks = New List(Of Object(,))
            cell = Nothing

            ' All values are read into arrays before any cell is written, so later writes do not
            ' change what is read.
            For Each area As Excel.Range In targetRange.Areas
                cell = CType(area.Cells(1), Excel.Range)
                ' A one-cell area's Value is a scalar rather than an array, so it is placed at
                ' (1,1) of a new array to match the 1-based arrays returned for larger areas.
                If area.Rows.Count = 1 AndAlso area.Columns.Count = 1 Then
                    singleBlock = New Object(1, 1) {}
                    singleBlock(1, 1) = cell.Value
                    blocks.Add(singleBlock)
                Else
                    areaBlock = CType(area.Value, Object(,))
                    blocks.Add(areaBlock)
                End If
            Next

            app.ScreenUpdating = False
            SetControlsEnabled(True)
            ProgressBar1.Value = 0
            ' Every array element advances the counter, skipped ones included, so the bar reaches
            ' the cell count.
            ProgressBar1.Maximum = CInt(ExcelTools.ExcelHelper.CountRangeCells(targetRange))
            counter = 0
            cellValue = Nothing
            cellAddress = ""
            shouldFormat = False
            ' The backup is taken before the first write and paired with RecordOperation after the
            ' loop.
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(targetRange, 0)

            For blockIndex As Integer = 0 To blocks.Count - 1
                block = blocks(blockIndex)
                For rowIndex As Integer = 1 To UBound(block, 1)
                    For colIndex As Integer = 1 To UBound(block, 2)
                        counter += 1
                        ProgressBar1.Value = counter
                        cellValue = block(rowIndex, colIndex)
                        If cellValue Is Nothing Then Continue For
                        If ExcelToolbox.ToolboxModule.IsErrorValue(cellValue) Then Continue For
                        cellValue = EvaluateFormula(cellValue)
                        If cellValue Is Nothing Then Continue For

                        shouldFormat = True
                        ' Areas is 1-based, hence blockIndex + 1, and with offset 1 the cell one
                        ' column right of the array position is formatted, which the address list
                        ' prevents from being done twice.
                        cell = CType(targetRange.Areas(blockIndex + 1).Cells(rowIndex, colIndex + columnOffset), Excel.Range)
                        If columnOffset = 1 Then
                            cellAddress = cell.Address(False, False, Excel.XlReferenceStyle.xlA1)
                            If processedCells.Contains(cellAddress) Then
                                shouldFormat = False
                            Else
                                processedCells.Add(cellAddress)
                            End If
                        End If
                        If Not shouldFormat Then Continue For

                        ' Every 20th element the UI pumps messages so a close request can set
                        ' _isClosing, and the handler then returns after restoring the application
                        ' flags.
                        If counter Mod 20 = 0 Then
                            Application.DoEvents()
                            If _isClosing Then
                                app.ScreenUpdating = True
                                app.DisplayAlerts = True
                                app.AskToUpdateLinks = True
                                Exit Sub
                            End If
                        End If

                        ' The decimal count is the number of characters after the first separator:
                        ' for a six-character text whose separator is at position 2, 6 − 2 = 4
                        ' places.
                        If keepDecimals Then
                            valueText = CStr(cellValue)
                            If valueText.Contains(GetStringResource(29170)) Then
                                decimalPlaces = InStr(valueText, GetStringResource(29170), CompareMethod.Binary)
                                decimalPlaces = Len(valueText) - decimalPlaces
                                ' A separator in the last position gives 0 places, leaving the
                                ' cell's format unchanged.
                                If decimalPlaces > 0 Then
                                    cell.NumberFormatLocal = formatText & ResourceLoader.StringResources.GetString(29170) & StrDup(decimalPlaces, GetStringResource(11050))
                                End If
                            Else
                                cell.NumberFormatLocal = formatText
                            End If
                        Else
                            cell.NumberFormatLocal = formatText
                        End If

                        ' The evaluated value is written back so the cell holds it under the new
                        ' format.
                        cell.Value = cellValue
                    Next colIndex
                Next rowIndex
            Next blockIndex

            blocks = Nothing
            app.ScreenUpdating = True
            SetControlsEnabled(False)
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(GetStringResource(29184))
            MsgBox(GetStringResource(29204), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
            app = Nothing
        Catch ex As Exception
            ' Any exception, including one from a COM call partway through the loop, ends the run
            ' here without re-enabling screen updating.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
