' Rounds numbers to a chosen multiple, either across the Excel selection or as a live preview of
' two typed values. The selection pass checks input, suspends recalculation and screen updates,
' backs up the range for undo, then rewrites each numeric cell in place or in the cell to its
' right. Constants get a computed value, and formulas are wrapped in a new formula. Both paths
' share RoundToMultiple, and the second radio button (checked) means round down throughout.
Partial Public Class ToolboxForm26
    Inherits System.Windows.Forms.Form

    Private Sub RoundSelectedCells(ByVal a As System.Object, ByVal b As System.EventArgs) Handles QuickRunButton.Click
        Dim multipleText As String
        Dim multiple As Decimal
        Dim cellValue As Object
        Dim formulaText As String
        Dim app As Microsoft.Office.Interop.Excel.Application
        Dim workRange As Microsoft.Office.Interop.Excel.Range
        Dim calcMode As Integer
        Dim processed As List(Of String)
        Dim roundDown As Boolean
        Dim writeBeside As Boolean
        Dim target As Microsoft.Office.Interop.Excel.Range
        Dim cellCount As Long
        Dim sourceAddress As String
        Dim targetAddress As String
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox(BoxInt(47340), MsgBoxStyle.Critical, BoxInt(3290))
                Exit Sub
            End If
            multipleText = Trim(TS_JS.Text)
            If Not IsNumeric(multipleText) Then
                MsgBox(BoxInt(47732), MsgBoxStyle.Information, BoxInt(3290))
                TS_JS.Focus()
                Exit Sub
            End If
            ' The text already passed IsNumeric, so the Double conversion accepts it before it is
            ' narrowed to Decimal; the raw text is still kept for building formulas.
            multiple = CDec(CDbl(multipleText))
            cellValue = Nothing
            formulaText = ""
            app = ExcelTools.ExcelHelper.ExcelApp
            If TypeName(app.Selection) <> ResourceLoader.StringResources.GetString(3388) Then
                MsgBox(ResourceLoader.StringResources.GetString(47386), MsgBoxStyle.Critical, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If
            workRange = ExcelTools.ExcelHelper.TrimRange(CType(app.Selection, Microsoft.Office.Interop.Excel.Range), 7)
            If workRange Is Nothing Then
                MsgBox(ResourceLoader.StringResources.GetString(47410), MsgBoxStyle.Critical, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If
            cellCount = ExcelTools.ExcelHelper.CountRangeCells(workRange)
            ' For selections over 10000 cells, the count is appended to the prompt and answering
            ' No stops before anything is changed.
            If cellCount > 10000 Then
                If MsgBox(CStr(BoxInt(47432)) & cellCount, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, ResourceLoader.StringResources.GetString(3290)) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            ' The calculation mode is saved here so that both the cancel exit and the normal
            ' finish can restore it after forcing manual mode.
            calcMode = CInt(ExcelTools.ExcelHelper.ExcelApp.Calculation)
            ExcelTools.ExcelHelper.ExcelApp.Calculation = Microsoft.Office.Interop.Excel.XlCalculation.xlCalculationManual
            app.ScreenUpdating = False
            ' Backing up before the first write pairs with RecordOperation after the loop, so the
            ' whole pass can be undone as one step.
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(workRange, 0)
            processed = New List(Of String)()
            target = Nothing
            writeBeside = SecondToolbarRadio.Checked
            roundDown = ExtraRadioTwo.Checked
            For Each cell As Microsoft.Office.Interop.Excel.Range In workRange
                ' DoEvents lets clicks on the form run during the loop, which is how
                ' _cancelRequested can become True mid-pass.
                System.Windows.Forms.Application.DoEvents()
                If Me._cancelRequested Then
                    ExcelTools.ExcelHelper.ExcelApp.Cursor = Microsoft.Office.Interop.Excel.XlMousePointer.xlDefault
                    ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                    ExcelTools.ExcelHelper.ExcelApp.Calculation = CType(calcMode, Microsoft.Office.Interop.Excel.XlCalculation)
                    Exit Sub
                End If
                cellValue = cell.Value
                formulaText = CStr(cell.Formula)
                ' Text, blanks and error values are skipped and left untouched.
                If Not IsNumeric(cellValue) Then Continue For
                If ExcelToolbox.ToolboxModule.IsErrorValue(cellValue) Then Continue For
                ' By default the result overwrites the source cell; the write-beside option
                ' redirects it one column right.
                target = cell
                If writeBeside Then
                    target = cell.Offset(0, 1)
                    sourceAddress = cell.Address(False, False, Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1)
                    targetAddress = target.Address(False, False, Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1)
                    ' Each written target address is remembered so a source cell already
                    ' overwritten by its left neighbour is not rounded again. For example, with
                    ' A1:B1 selected, A1 writes to B1 and records B1, so when the loop reaches B1
                    ' it is skipped.
                    If processed.Contains(sourceAddress) Then Continue For
                    processed.Add(targetAddress)
                End If
                ' Cells whose formula text does not start with the resource 5196 character are
                ' treated as constants and replaced by the computed value.
                If Strings.Left(formulaText, 1) <> CStr(BoxInt(5196)) Then
                    target.Formula = RoundToMultiple(CDec(cellValue), multiple, roundDown)
                End If
                If Strings.Left(formulaText, 1) = ResourceLoader.StringResources.GetString(5196) Then
                    ' Formula cells drop their leading character and keep their expression, which
                    ' is embedded in a new formula together with the multiple exactly as typed, so
                    ' the result stays live.
                    formulaText = Strings.Right(formulaText, Len(formulaText) - 1)
                    If roundDown Then
                        target.Formula = ResourceLoader.StringResources.GetString(47772) & formulaText & CStr(BoxInt(12516)) & multipleText & ResourceLoader.StringResources.GetString(17132)
                    Else
                        target.Formula = ResourceLoader.StringResources.GetString(47790) & formulaText & ResourceLoader.StringResources.GetString(12516) & multipleText & ResourceLoader.StringResources.GetString(17132)
                    End If
                End If
            Next
            app.Calculation = CType(calcMode, Microsoft.Office.Interop.Excel.XlCalculation)
            app.ScreenUpdating = True
            app = Nothing
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(CStr(BoxInt(47694)))
            MsgBox(BoxInt(47714), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' Uses Excel's CEILING when e is False and FLOOR when True. For example, 17 with multiple 5
    ''' gives 20 or 15. Any failure inside the worksheet call is swallowed and 0 is returned.
    ''' </summary>
    Private Function RoundToMultiple(ByVal a As Decimal, ByVal b As Decimal, ByVal e As Boolean) As Decimal
        Dim g As Decimal = 0
        Try
            Dim app As Microsoft.Office.Interop.Excel.Application = ExcelTools.ExcelHelper.ExcelApp
            If e = False Then
                g = app.WorksheetFunction.Ceiling(a, b)
            Else
                g = app.WorksheetFunction.Floor(a, b)
            End If
            app = Nothing
        Catch ex As Exception
        End Try
        Return g
    End Function

    Private Sub CalculateResult()
        Dim roundDown As Boolean
        ' While _isInitialized is True the preview is not recomputed.
        If Me._isInitialized Then Return
        Dim multipleText As String
        Try
            Dim inputText As String = Me.TS_text1.Text
            multipleText = Me.TS_JS.Text
            roundDown = Me.ExtraRadioTwo.Checked
            ' The resource 10872 text is replaced by the resource 29170 text before the numeric
            ' check. Non-numeric input clears the label instead of raising.
            inputText = inputText.Replace(CStr(BoxInt(10872)), CStr(BoxInt(29170)))
            If IsNumeric(inputText) Then
                ' A non-numeric multiple makes CDec throw. The empty Catch then leaves this label,
                ' and the second one, showing their previous text.
                Me.ResultLabelOne.Text = RoundToMultiple(CDec(inputText), CDec(multipleText), roundDown)
            Else
                Me.ResultLabelOne.Text = ""
            End If
            inputText = Me.TS_text2.Text
            inputText = inputText.Replace(CStr(BoxInt(10872)), ResourceLoader.StringResources.GetString(29170))
            If IsNumeric(inputText) Then
                ResultLabelTwo.Text = CStr(RoundToMultiple(CDec(inputText), CDec(multipleText), roundDown))
            Else
                ResultLabelTwo.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Any change to either input, the multiple or the rounding direction reruns the preview, so
    ''' the labels track the form without a button press.
    ''' </summary>
    Private Sub OnCalculateClick(ByVal a As System.Object, ByVal b As System.EventArgs) Handles TS_text1.TextChanged, TS_text2.TextChanged, TS_JS.TextChanged, ExtraRadioOne.CheckedChanged, ExtraRadioTwo.CheckedChanged
        CalculateResult()
    End Sub
End Class
