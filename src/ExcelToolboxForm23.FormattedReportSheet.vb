' Searches the selected worksheet cells for combinations of numbers that add up to a target value,
' and reports what it finds. Qualifying cell values and their addresses are collected into
' parallel arrays starting at index 1. Every nonempty subset is then tried by counting a bit mask
' upward, where bit n-1 picks value n. Each match can be written as a column on a new sheet, which
' is formatted after the search. The cells of the first match can also be selected on the source
' sheet.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ExcelToolboxForm23
    Inherits System.Windows.Forms.Form

    Private Sub BuildFormattedReportSheet()
        Dim total As Decimal
        Dim pickCount, idx, mask, bits As Integer
        Dim rng, cell As Excel.Range
        Dim values() As Decimal
        Dim addresses() As String
        Dim picked() As Decimal
        Dim resultAddresses() As String
        Dim target, cellValue As Decimal
        Dim resultCol As Integer
        Dim found, sheetAdded As Boolean
        Dim sourceSheet As Excel.Worksheet
        Dim k As Integer
        Dim selectFirst As Boolean
        Dim stepCount As Integer
        Dim app As Excel.Application
        Dim lastIndex As Integer
        Dim outSheet As Excel.Worksheet
        Dim lastPicked As Integer
        Dim reportSheet As Excel.Worksheet
        Dim lastSelected, maxResults As Integer
        Dim writeSheet As Boolean
        Dim msgText As String
        Try
            ' firstIndexes holds the value indexes of the first match, starting at index 1. It is
            ' cleared on every mask until a match moves resultCol past 1, and after that it keeps
            ' that match.
            Dim firstIndexes(0) As Integer
            Dim newSheet As Excel.Worksheet = Nothing
            Dim useText As Boolean
            useText = XSZ.Checked
            stepCount = 0

            ' Val is checked before CDec, so empty or non-numeric input returns early with focus
            ' on tHJ instead of raising an error.
            If Val(GetInputTextBox(Me).Text) = 0 Then
                tHJ.Focus()
                Exit Sub
            End If
            target = CDec(tHJ.Text)
            ' maxResults is how many matches, one column each, are found before the search stops.
            maxResults = CInt(GetNfaReference(Me).Value)

            If GetFirstOptionCheck(Me).CheckState = CheckState.Checked Then
                selectFirst = True
            Else
                selectFirst = False
            End If

            If Check2.CheckState = CheckState.Checked Then
                writeSheet = True
            Else
                writeSheet = False
            End If

            _cancelRequested = False
            app = ExcelTools.ExcelHelper.ExcelApp

            If target = 0 Then Exit Sub
            If maxResults <= 0 Then Exit Sub

            If TypeName(app.Selection) <> CStr(GetMessageText(3388)) Then
                MsgBox(GetMessageText(47386), MsgBoxStyle.Critical, ResourceStrings.StringTable.GetString(3290))
                Me.Activate()
                Exit Sub
            End If

            sourceSheet = CType(app.ActiveSheet, Excel.Worksheet)
            ' Intersecting with UsedRange keeps a whole-column selection from scanning empty
            ' cells. Nothing means the selection does not touch any used cells.
            rng = app.Intersect(CType(app.Selection, Excel.Range), sourceSheet.UsedRange)
            If rng Is Nothing Then
                MsgBox(ResourceStrings.StringTable.GetString(47410), MsgBoxStyle.Critical, GetMessageText(3290))
                Me.Activate()
                Exit Sub
            End If

            ' Slot 0 of both arrays stays unused, so value n sits at index n and is chosen by bit
            ' n-1 of the mask.
            ReDim values(0)
            ReDim addresses(0)
            For Each cell In rng
                If InStr(ResourceStrings.StringTable.GetString(329344), TypeName(cell.Value)) > 0 Then
                    cellValue = CDec(cell.Value)
                    ' With useText, the displayed text is parsed instead of the stored value. Text
                    ' containing either checked string ends the run with a message that names the
                    ' cell.
                    If useText Then
                        If InStr(cell.Text, ResourceStrings.StringTable.GetString(15946)) > 0 Or InStr(cell.Text, CStr(GetMessageText(37540))) > 0 Then
                            Me.Activate()
                            MsgBox(CStr(GetMessageText(328994)) & cell.Address(False, False, Excel.XlReferenceStyle.xlA1) & CStr(GetMessageText(329004)), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                            Exit Sub
                        End If
                        cellValue = CDec(cell.Text)
                    End If
                    ' Values above the target are dropped. Negative values are kept because they
                    ' can lower a sum.
                    If cellValue <= target Then
                        ReDim Preserve values(UBound(values) + 1)
                        ReDim Preserve addresses(UBound(addresses) + 1)
                        values(UBound(values)) = cellValue
                        addresses(UBound(addresses)) = cell.Address(False, False, Excel.XlReferenceStyle.xlA1)
                    End If
                End If
            Next

            ' mask starts at 1, so the empty subset is never tried. resultCol is both the next
            ' output column and one more than the matches found so far.
            mask = 1
            resultCol = 1
            ReDim picked(0)
            ReDim resultAddresses(0)
            sheetAdded = False

            ProgressBar1.Visible = True
            GetApplyButton(Me).Visible = False
            Command2.Visible = False
            tHJ.ReadOnly = True
            RadioButton5.Enabled = False
            RadioButton6.Enabled = False
            CountUpDown.ReadOnly = True
            FQ.Visible = True
            ProgressBar1.Value = 0
            ' Turning updating on and off, then refreshing and calling DoEvents, lets the form
            ' repaint with the progress bar before the search runs with updating off.
            app.ScreenUpdating = True
            app.ScreenUpdating = False
            Me.Refresh()
            Application.DoEvents()
            app.ScreenUpdating = False

            ' Example: values 3, 5, 2 and target 7. Mask 6 (binary 110) skips 3, picks 5 and 2,
            ' and matches. Mask 8 still has a bit left after value 3, so the loop ends.
            Do
                total = 0
                pickCount = 0
                If resultCol = 1 And selectFirst Then
                    ReDim firstIndexes(0)
                End If
                bits = mask

                ' Every 100000 masks the bar advances one step and wraps to 0 after 420. DoEvents
                ' lets pending window events run, so the cancel check below can see a change.
                If stepCount Mod 100000 = 0 Then
                    If GetProgressBar(Me).Value < 420 Then
                        GetProgressBar(Me).Value = GetProgressBar(Me).Value + 1
                    Else
                        GetProgressBar(Me).Value = 0
                    End If
                    Application.DoEvents()
                End If

                ' A cancel leaves the routine at once. Columns already written stay on the new
                ' sheet, which is then left unformatted.
                If _cancelRequested Then
                    app.ScreenUpdating = True
                    Me.Activate()
                    Application.DoEvents()
                    Application.DoEvents()
                    Exit Sub
                End If

                lastIndex = UBound(values)
                For idx = 1 To lastIndex
                    ' Each pass reads the lowest bit of bits and shifts it right, so value idx is
                    ' picked when bit idx-1 of mask is set.
                    If bits Mod 2 = 1 Then
                        pickCount = pickCount + 1
                        ReDim Preserve picked(pickCount)
                        picked(pickCount) = values(idx)
                        total = total + values(idx)
                        If resultCol = 1 And selectFirst Then
                            ReDim Preserve firstIndexes(UBound(firstIndexes) + 1)
                            firstIndexes(UBound(firstIndexes)) = idx
                        End If
                    End If
                    bits = bits \ 2
                    ' The scan stops once no higher bits remain, so every selected value is
                    ' counted, including negative ones that lower the total.
                    If bits = 0 Then Exit For
                Next

                ' The For loop only runs to its end when the mask still has bits beyond the last
                ' value, so the masks have outgrown the collected values. With no values
                ' collected it ends at once.
                If idx > UBound(values) Then Exit Do

                ' Each match fills column resultCol: a label in row 2, then the picked values from
                ' row 3 down.
                If total = target Then
                    found = True
                    If writeSheet Then
                        If Not sheetAdded Then
                            ' The report sheet is added in front of the first sheet only on the
                            ' first match. Later matches reuse it through newSheet.
                            newSheet = CType(app.Sheets.Add(app.Sheets(1)), Excel.Worksheet)
                            sheetAdded = True
                        End If
                        outSheet = newSheet
                        CallByName(outSheet.Cells(2, resultCol), ResourceStrings.StringTable.GetString(10206), CallType.Let, CStr(GetMessageText(329178)) & resultCol)
                        lastPicked = UBound(picked)
                        For k = 1 To lastPicked
                            CallByName(outSheet.Cells(k + 2, resultCol), CStr(GetMessageText(10206)), CallType.Let, picked(k))
                        Next
                        outSheet = Nothing
                    End If
                    ' picked is emptied so the next subset starts fresh. A mask whose sum falls
                    ' short does not clear it, but the next ReDim Preserve resizes it to that
                    ' subset's count.
                    ReDim picked(0)
                    resultCol = resultCol + 1
                End If

                ' Reaching maxResults matches ends the search even if untried subsets remain.
                If resultCol > maxResults Then Exit Do
                mask = mask + 1
                stepCount = stepCount + 1
            Loop

            If sheetAdded And writeSheet Then
                reportSheet = newSheet
                reportSheet.Cells.Font.Name = GetMessageText(2690)
                reportSheet.Cells.Font.Size = 9
                reportSheet.Cells.ShrinkToFit = True
                reportSheet.Cells.NumberFormatLocal = ResourceStrings.StringTable.GetString(40498)
                reportSheet.Rows.RowHeight = 15
                CallByName(reportSheet.Rows(2), CStr(GetMessageText(9834)), CallType.Let, Excel.Constants.xlCenter)
                CallByName(reportSheet.Cells(1, 1), ResourceStrings.StringTable.GetString(10206), CallType.Let, ResourceStrings.StringTable.GetString(329220) & CStr(target) & CStr(GetMessageText(329202)))
                CallByName(reportSheet.Cells(1, 1), ResourceStrings.StringTable.GetString(158794), CallType.Let, False)
                ' resultCol - 1 is the number of matches, so header shading and borders cover
                ' exactly the result columns. The borders run from row 2 down to the sheet's used
                ' row count.
                reportSheet.Range(reportSheet.Cells(2, 1), reportSheet.Cells(2, resultCol - 1)).Interior.ColorIndex = 24
                reportSheet.Range(reportSheet.Cells(2, 1), reportSheet.Cells(reportSheet.UsedRange.Rows.Count, resultCol - 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
                reportSheet.Range(reportSheet.Cells(2, 1), reportSheet.Cells(reportSheet.UsedRange.Rows.Count, resultCol - 1)).Borders.Weight = Excel.XlBorderWeight.xlThin
                reportSheet = Nothing
                SetDisplayGridlines(app.ActiveWindow, False)
                SetWindowDisplayZeros(app.ActiveWindow, False)
                app.ScreenUpdating = True
                ' Updating is turned back on before the window is split below row 2 and frozen, so
                ' the header rows stay visible while scrolling.
                SetSplitRow(app.ActiveWindow, 2)
                app.ActiveWindow.FreezePanes = True
                app.ScreenUpdating = True
            End If

            If found And selectFirst Then
                ActivateWorksheet(sourceSheet)
                ' resultAddresses is grown to match firstIndexes, so index k holds the address of
                ' the k-th value in the first match.
                ReDim Preserve resultAddresses(UBound(firstIndexes))
                lastSelected = UBound(firstIndexes)
                For k = 1 To lastSelected
                    resultAddresses(k) = addresses(firstIndexes(k))
                    If k = 1 Then
                        ' The first address starts the range, and each later one is added with
                        ' Union, giving a single multi-area selection.
                        rng = app.Range(resultAddresses(k))
                    Else
                        rng = app.Union(rng, app.Range(resultAddresses(k)))
                    End If
                Next
                ' When the stored setting holds text, it is blanked while the range is selected
                ' and then written back with the same text.
                msgText = CStr(ExcelToolboxForm14.ReadSettingValue(ResourceStrings.StringTable.GetString(329424)))
                If msgText <> "" Then
                    ExcelToolboxForm14.WriteSettingValue(ResourceStrings.StringTable.GetString(329424), "")
                    rng.Select()
                    ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(329424), msgText)
                Else
                    rng.Select()
                End If
            End If

            app.ScreenUpdating = True
            app = Nothing
            Me.Activate()
            ' The closing message only says whether any match was found, not how many were found.
            If found Then
                msgText = CStr(GetMessageText(329258))
            Else
                msgText = CStr(GetMessageText(329290))
            End If
            MsgBox(msgText, MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub
End Class
