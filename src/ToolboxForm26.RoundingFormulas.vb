' Rounds the numeric cells of the current Excel selection, either in place or into the cell to
' their right. A cell with a plain value gets the constant from ComputeRounded. A cell holding a
' formula gets that formula wrapped in a new one, chosen by _defaultPrefix and _choiceText and
' using _decimalPlaces. Calculation is set to manual and screen updating is off during the loop,
' and both are restored afterwards. The range is backed up before any write and the operation is
' recorded for undo after the loop, while _cancelRequested lets the user stop between cells.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Class ToolboxForm26
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Polled once per cell after DoEvents. When it is True the loop restores the application
    ''' settings and leaves without recording the undo operation or showing the finish message.
    ''' </summary>
    Private _cancelRequested As Boolean

    Private Sub ExportFormulasToSheet(sender As Object, e As EventArgs) Handles Button1.Click
        Dim cellValue As Object
        Dim formulaText As String
        Dim app As Excel.Application
        Dim targetRange As Excel.Range
        Dim cellCount As Long
        Dim oldCalculation As Integer
        Dim usedAddresses As List(Of String)
        Dim sourceAddress As String
        Dim targetCell As Excel.Range
        Dim targetAddress As String
        Dim writeToRight As Boolean
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox(ResourceLoader.StringResources.GetString(47340), MsgBoxStyle.Critical, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If
            cellValue = Nothing
            formulaText = ""
            app = ExcelTools.ExcelHelper.ExcelApp
            ' The selection's type name is checked first, so the CType on the next line only sees
            ' the expected selection type.
            If TypeName(app.Selection) <> ResourceLoader.StringResources.GetString(3388) Then
                MsgBox(ResourceLoader.StringResources.GetString(47386), MsgBoxStyle.Critical, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If
            targetRange = ExcelTools.ExcelHelper.TrimRange(CType(app.Selection, Excel.Range), 7)
            If targetRange Is Nothing Then
                MsgBox(ResourceLoader.StringResources.GetString(47410), MsgBoxStyle.Critical, BoxInt(3290))
                Exit Sub
            End If
            cellCount = ExcelTools.ExcelHelper.CountRangeCells(targetRange)
            ' Selections of more than 10000 cells need a Yes answer, with the count appended to
            ' the prompt. Answering No exits before any application setting has changed.
            If cellCount > 10000 Then
                If MsgBox(CStr(BoxInt(47432)) & cellCount, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, ResourceLoader.StringResources.GetString(3290)) = MsgBoxResult.No Then Exit Sub
            End If
            ' Saved as an Integer so it can be cast back both on cancel and after the loop.
            oldCalculation = CInt(ExcelTools.ExcelHelper.ExcelApp.Calculation)
            ExcelTools.ExcelHelper.ExcelApp.Calculation = Excel.XlCalculation.xlCalculationManual
            app.ScreenUpdating = False
            ' Backed up before the first write, and paired with RecordOperation after the loop.
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(targetRange, 0)
            usedAddresses = New List(Of String)
            targetCell = Nothing
            ' Read once, so toggling the radio button while DoEvents runs cannot change the
            ' direction mid-loop.
            writeToRight = RadioButton7.Checked
            For Each cell As Excel.Range In targetRange
                Application.DoEvents()
                If _cancelRequested Then
                    ExcelTools.ExcelHelper.ExcelApp.Cursor = Excel.XlMousePointer.xlDefault
                    ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                    ExcelTools.ExcelHelper.ExcelApp.Calculation = CType(oldCalculation, Excel.XlCalculation)
                    Exit Sub
                End If
                cellValue = cell.Value
                formulaText = CStr(cell.Formula)
                ' Non-numeric and error cells are skipped entirely, so they receive neither a
                ' formula nor a number format.
                If Not IsNumeric(cellValue) Then Continue For
                If ExcelToolbox.ToolboxModule.IsErrorValue(cellValue) Then Continue For
                targetCell = cell
                ' usedAddresses holds every cell already written to. A source cell found in it is
                ' skipped. For example, with A1:B1 selected, A1 writes into B1 and adds "B1". B1
                ' is then skipped, so its new result is not rounded again into C1.
                If writeToRight Then
                    targetCell = cell.Offset(0, 1)
                    sourceAddress = cell.Address(False, False)
                    targetAddress = targetCell.Address(False, False)
                    If usedAddresses.Contains(sourceAddress) Then Continue For
                    usedAddresses.Add(targetAddress)
                End If
                ' This is the constant path, taken when _choiceText matches or the formula does
                ' not start with the marker character. CDec throws for values outside Decimal's
                ' range, and that exception lands in the Catch.
                If _choiceText = CStr(BoxInt(18042)) OrElse Strings.Left(formulaText, 1) <> CStr(BoxInt(5196)) Then
                    targetCell.Formula = ComputeRounded(CDec(cellValue))
                End If
                ' This is the formula path. The leading marker character is dropped and the
                ' remaining formula text is spliced into a wrapper.
                If _choiceText <> ResourceLoader.StringResources.GetString(18042) AndAlso Strings.Left(formulaText, 1) = CStr(BoxInt(5196)) Then
                    formulaText = Strings.Right(formulaText, Len(formulaText) - 1)
                    ' _defaultPrefix selects the wrapper family and _choiceText selects the
                    ' wrapper within it. The second family concatenates the negated places, so a
                    ' _decimalPlaces of 2 inserts -2. The third family embeds formulaText twice.
                    ' Any combination without a Case writes nothing, but the number format below
                    ' is still applied.
                    Select Case _defaultPrefix
                        Case ResourceLoader.StringResources.GetString(17986)
                            Select Case _choiceText
                                Case ResourceLoader.StringResources.GetString(18008)
                                    targetCell.Formula = ResourceLoader.StringResources.GetString(47506) & formulaText & CStr(BoxInt(12516)) & _decimalPlaces & CStr(BoxInt(17132))
                                Case ResourceLoader.StringResources.GetString(45966)
                                    targetCell.Formula = ResourceLoader.StringResources.GetString(47524) & formulaText & CStr(BoxInt(12516)) & _decimalPlaces & CStr(BoxInt(17132))
                                Case CStr(BoxInt(18118))
                                    targetCell.Formula = CStr(BoxInt(47546)) & formulaText & CStr(BoxInt(12516)) & _decimalPlaces & CStr(BoxInt(17132))
                                Case CStr(BoxInt(18072))
                                    targetCell.Formula = ResourceLoader.StringResources.GetString(47564) & formulaText & CStr(BoxInt(47578))
                            End Select
                        Case CStr(BoxInt(17962))
                            Select Case _choiceText
                                Case CStr(BoxInt(18008))
                                    targetCell.Formula = CStr(BoxInt(47506)) & formulaText & ResourceLoader.StringResources.GetString(12516) & -_decimalPlaces & CStr(BoxInt(17132))
                                Case ResourceLoader.StringResources.GetString(45966)
                                    targetCell.Formula = CStr(BoxInt(47524)) & formulaText & CStr(BoxInt(12516)) & -_decimalPlaces & ResourceLoader.StringResources.GetString(17132)
                                Case ResourceLoader.StringResources.GetString(18118)
                                    targetCell.Formula = ResourceLoader.StringResources.GetString(47546) & formulaText & CStr(BoxInt(12516)) & -_decimalPlaces & CStr(BoxInt(17132))
                            End Select
                        Case CStr(BoxInt(17926))
                            Select Case _choiceText
                                Case ResourceLoader.StringResources.GetString(18008)
                                    targetCell.Formula = ResourceLoader.StringResources.GetString(47592) & formulaText & CStr(BoxInt(12516)) & _decimalPlaces & ResourceLoader.StringResources.GetString(47610) & formulaText & CStr(BoxInt(47644))
                                Case CStr(BoxInt(45966))
                                    targetCell.Formula = ResourceLoader.StringResources.GetString(47656) & formulaText & ResourceLoader.StringResources.GetString(12516) & _decimalPlaces & ResourceLoader.StringResources.GetString(47610) & formulaText & ResourceLoader.StringResources.GetString(47644)
                                Case ResourceLoader.StringResources.GetString(18118)
                                    targetCell.Formula = CStr(BoxInt(47546)) & formulaText & ResourceLoader.StringResources.GetString(12516) & _decimalPlaces & ResourceLoader.StringResources.GetString(47610) & formulaText & ResourceLoader.StringResources.GetString(47644)
                            End Select
                    End Select
                End If
                ' formulaText is reused here as scratch, which is harmless because it is reloaded
                ' from the next cell. With the first-family prefix and 3 places, "000" is appended
                ' to the format prefix. Every other combination gets the fixed format.
                If _defaultPrefix = ResourceLoader.StringResources.GetString(17986) AndAlso _decimalPlaces > 0 Then
                    formulaText = New String("0"c, _decimalPlaces)
                    targetCell.NumberFormatLocal = CStr(BoxInt(47678)) & formulaText
                Else
                    targetCell.NumberFormatLocal = BoxInt(16266)
                End If
            Next
            ' Only calculation and screen updating are restored on the normal path.
            app.Calculation = CType(oldCalculation, Excel.XlCalculation)
            app.ScreenUpdating = True
            app = Nothing
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(ResourceLoader.StringResources.GetString(47694))
            MsgBox(ResourceLoader.StringResources.GetString(47714), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
        Catch ex As Exception
            ' Any exception inside the Try, including COM errors from the writes, ends the run
            ' with this error message.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
