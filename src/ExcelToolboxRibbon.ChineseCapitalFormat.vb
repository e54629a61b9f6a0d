' Two unrelated helpers share the Excel application exposed by ExcelHelper.ExcelApp.
' ToChineseCapital turns an amount into text by scaling it to whole hundredths and walking the
' digits from left to right. Each digit is mapped to a character and paired with a positional
' unit, both taken from lookup strings. ApplyNumberFormatClick rounds every numeric cell in the
' selection's used part to a digit count the user enters, then sets a matching local number
' format. It backs up the range before any edit and records the undo operation only after the loop
' finishes.
Imports Microsoft.Office.Tools.Ribbon
Imports StringResources

Partial Public Class ExcelToolboxRibbon
    Inherits RibbonBase

    ''' <summary>
    ''' Amounts below 0.01 in magnitude return a fixed lookup string. Negative amounts get a lookup
    ''' prefix and are then handled as positive.
    ''' </summary>
    Private Function ToChineseCapital(ByVal amount As Decimal) As String
        Dim unitChars As String, digitChars As String, text As String, numberText As String, piece As String, unitChar As String
        Dim position As Integer, digit As Integer, length As Integer
        Dim isZero As Boolean, lastWasZero As Boolean
        If Math.Abs(amount) < 0.01 Then
            Return StringLookup.GetString(315994)
        End If
        piece = ""
        If amount < 0 Then
            piece = StringLookup.GetString(316004)
            amount = Math.Abs(amount)
        End If
        ' Larger amounts return a fixed lookup string instead of being converted.
        If amount > 922337203685.47 Then
            Return StringLookup.GetString(316014)
        End If
        unitChars = StringLookup.GetString(316068)
        digitChars = StringLookup.GetString(316106)
        ' Excel's Round works on the value scaled by 100, so 12.345 becomes 1234.5, which rounds
        ' to 1235 and gives the text "1235".
        numberText = CStr(CDec(ExcelTools.ExcelHelper.ExcelApp.WorksheetFunction.Round(amount * 100, 0)))
        ' position counts down from the digit count and selects unit characters from the right.
        ' For "1235" the first pass reads the digit 1 with unit character 4, and the last pass
        ' reads 5 with unit character 1.
        position = Len(numberText)
        length = position
        text = piece
        lastWasZero = False
        isZero = False
        Do While position >= 1
            digit = CInt(Mid(numberText, length - position + 1, 1))
            piece = Mid(digitChars, digit + 1, 1)
            unitChar = Mid(unitChars, position, 1)
            position = position - 1
            isZero = digit = 0
            ' Zero digits are dropped unless their unit matches one of three lookup strings, so
            ' those units still appear for a zero digit.
            If Not isZero Or unitChar = StringLookup.GetString(316130) Or unitChar = StringLookup.GetString(35450) Or unitChar = StringLookup.GetString(35476) Then
                If lastWasZero Then
                    If isZero Then
                        If Not (unitChar = StringLookup.GetString(35450) And Right(text, 1) = StringLookup.GetString(316130)) Then
                            text &= unitChar
                        End If
                    Else
                        ' A nonzero digit that follows skipped zeros gets the lookup separator
                        ' once before it.
                        text = text & StringLookup.GetString(64764) & piece & unitChar
                    End If
                ElseIf isZero Then
                    text = text & unitChar
                Else
                    text = text & piece & unitChar
                End If
            End If
            ' A zero at the 35476 unit does not count as a pending zero, so the next digit gets no
            ' separator.
            lastWasZero = isZero And unitChar <> StringLookup.GetString(35476)
        Loop
        ' The closing suffix is added only when the text does not already end with lookup 35488.
        If Right(text, 1) <> StringLookup.GetString(35488) Then
            text &= StringLookup.GetString(316136)
        End If
        Return text
    End Function

    Private Sub ApplyNumberFormatClick(sender As Object, e As RibbonControlEventArgs) Handles FourthButton2.Click
        Dim cell As Microsoft.Office.Interop.Excel.Range
        ' When GetKeyState(17) is negative, a MessageDialog tagged with the button's Tag is shown
        ' instead of running the operation.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim content As New MessageDialog
            content.Tag = sender.Tag
            content.Show()
            Exit Sub
        End If
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox(StringLookup.GetString(245714), MsgBoxStyle.Critical, StringLookup.GetString(1158))
                Exit Sub
            End If
            Dim targetRange As Microsoft.Office.Interop.Excel.Range
            Dim text As String
            Dim digits As Integer
            Dim rounded As Double
            Dim app As Microsoft.Office.Interop.Excel.Application = ExcelTools.ExcelHelper.ExcelApp
            If TypeName(app.Selection) <> StringLookup.GetString(1166) Then
                MsgBox(StringLookup.GetString(45032), MsgBoxStyle.Critical, StringLookup.GetString(1158))
                Exit Sub
            End If
            ' The intersection is limited to the used range. It is Nothing when the selection lies
            ' wholly outside it.
            targetRange = app.Intersect(app.Selection, app.ActiveSheet.UsedRange)
            If targetRange Is Nothing Then
                MsgBox(StringLookup.GetString(45056), MsgBoxStyle.Critical, StringLookup.GetString(1158))
                Exit Sub
            End If
            text = InputBox(StringLookup.GetString(316142), StringLookup.GetString(291772), CStr(2))
            If text = "" Then Exit Sub
            ' Val reads the leading number, so text that is not numeric gives 0. CInt then rounds
            ' any fraction.
            digits = CInt(Val(text))
            If digits < 0 Then
                MsgBox(StringLookup.GetString(316186), MsgBoxStyle.Critical, StringLookup.GetString(1158))
                Exit Sub
            End If
            app.ScreenUpdating = False
            ' The backup is taken before any cell changes so that the undo entry recorded at the
            ' end can restore them.
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(targetRange, 0)
            For Each cell In targetRange
                If InStr(StringLookup.GetString(228264), TypeName(cell.Value)) > 0 Then
                    ' For a formula, the first character is removed and the rest is wrapped in
                    ' lookup text that includes the digit count.
                    If Left(CStr(cell.Formula), 1) = StringLookup.GetString(45116) Then
                        text = CStr(cell.Formula)
                        text = Right(text, Len(text) - 1)
                        cell.Formula = StringLookup.GetString(316212) & text & StringLookup.GetString(13170) & digits & StringLookup.GetString(12886)
                    Else
                        rounded = app.WorksheetFunction.Round(CDbl(cell.Value), digits)
                        cell.Value = rounded
                    End If
                    If digits = 0 Then
                        cell.NumberFormatLocal = StringLookup.GetString(77974)
                    Else
                        ' For example, 3 digits gives "000" after the lookup prefix.
                        text = New String("0"c, digits)
                        cell.NumberFormatLocal = StringLookup.GetString(316230) & text
                    End If
                End If
            Next
            app.ScreenUpdating = True
            app = Nothing
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(StringLookup.GetString(316246))
            MsgBox(StringLookup.GetString(316266), MsgBoxStyle.Information, StringLookup.GetString(1158))
        Catch ex As Exception
            ' Screen updating is turned back on here because the exception skips the reset after
            ' the loop.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            MsgBox(ex.Message, MsgBoxStyle.Information, StringLookup.GetString(1158))
        End Try
    End Sub

End Class
