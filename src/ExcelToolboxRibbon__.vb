' Ribbon click handlers that open the add-in's forms or round the numbers in a selected range,
' plus a helper that spells out a decimal amount using digit and unit characters taken from
' resource strings. Each handler first checks GetKeyState(17): a non-negative result runs the
' normal action, and a negative one opens a MessageDialog instead. Every form opened gets a Tag
' holding a property of the clicked control, read late-bound through CallByName with the property
' name from resource entry 63412. Handlers that work on workbooks stop with a message when Excel
' has no workbook open.
Imports Microsoft.Office.Tools.Ribbon
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ExcelToolboxRibbon
    Inherits RibbonBase

    Private Sub ShowReportForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' An empty RegistrationCode sends the user to the modal ZCTIP dialog instead of the
            ' report. A non-empty code opens ResultForm modelessly.
            If ExcelTools.ExcelHelper.RegistrationCode <> "" Then
                Dim resultFrm As New ResultForm
                resultFrm.Tag = CallByName(sender, CStr(BoxRibbonPosition(63412)), CallType.Get)
                resultFrm.Show()
            Else
                Dim registerFrm As New ZCTIP
                registerFrm.ShowDialog()
            End If
        Else
            Dim itemFrm As New MessageDialog
            itemFrm.Tag = CallByName(sender, CStr(BoxRibbonPosition(63412)), CallType.Get)
            itemFrm.Show()
        End If
    End Sub

    Private Sub ShowItemEntryForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Try
                ' Stops early with a critical message when no workbook is open, so ItemForm is
                ' never shown without a workbook. Any exception raised here or while building the
                ' form is shown as an information message.
                If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                    MsgBox(ResourceStrings.Messages.nhor3BWZG7d(241056), MsgBoxStyle.Critical, ResourceStrings.Messages.nhor3BWZG7d(572))
                    Return
                End If
                Dim entryFrm As New ItemForm With {.Tag = CallByName(sender, CStr(BoxRibbonPosition(63412)), CallType.Get)}
                entryFrm.Show()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, ResourceStrings.Messages.nhor3BWZG7d(572))
            End Try
        Else
            Dim itemFrm As New MessageDialog
            itemFrm.Tag = CallByName(sender, ResourceStrings.Messages.nhor3BWZG7d(63412), CallType.Get)
            itemFrm.Show()
        End If
    End Sub

    Private Sub ShowPreviewForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim previewFrm As New PreviewForm With {.Tag = CallByName(sender, ResourceStrings.Messages.nhor3BWZG7d(63412), CallType.Get)}
            ' The form is given a reference back to this ribbon instance.
            previewFrm.Ribbon = Me
            previewFrm.Show()
        Else
            Dim itemFrm As New MessageDialog With {.Tag = CallByName(sender, ResourceStrings.Messages.nhor3BWZG7d(63412), CallType.Get)}
            itemFrm.Show()
        End If
    End Sub

    Private Sub ShowDetailForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim detailFrm As New DetailForm With {.Tag = CallByName(sender, ResourceStrings.Messages.nhor3BWZG7d(63412), CallType.Get)}
            detailFrm.Show()
        Else
            Dim itemFrm As New MessageDialog With {.Tag = CallByName(sender, CStr(BoxRibbonPosition(63412)), CallType.Get)}
            itemFrm.Show()
        End If
    End Sub

    Private Sub ShowListForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim listFrm As New ListForm
            listFrm.Tag = CallByName(sender, ResourceStrings.Messages.nhor3BWZG7d(63412), CallType.Get)
            listFrm.Show()
        Else
            Dim itemFrm As New MessageDialog With {.Tag = CallByName(sender, ResourceStrings.Messages.nhor3BWZG7d(63412), CallType.Get)}
            itemFrm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Spells the amount digit by digit from its whole-cent string: each digit picks its glyph from
    ''' the digits string at index digit+1, and its unit from the units string at the digit's
    ''' position counted from the right. For example, 12.3 rounds to 1230 cents, giving "1230", so
    ''' the first digit 1 takes the glyph at index 2 and the unit at index 4.
    ''' </summary>
    Private Function ToChineseAmount(ByVal amount As Decimal) As String
        Dim units As String
        Dim digits As String
        Dim text As String
        Dim cents As String
        Dim digitChar As String
        Dim unitChar As String
        Dim position As Integer
        Dim digit As Integer
        Dim length As Integer
        Dim isZero As Boolean
        Dim lastWasZero As Boolean

        ' Amounts under one cent in magnitude return a fixed string before the sign is handled, so
        ' -0.004 gives the same result as 0.
        If Math.Abs(amount) < 0.01 Then
            Return ResourceStrings.Messages.nhor3BWZG7d(311338)
        End If
        digitChar = ""
        ' digitChar is borrowed here to hold the sign prefix, which becomes the start of text.
        If amount < 0 Then
            digitChar = ResourceStrings.Messages.nhor3BWZG7d(311348)
            amount = Math.Abs(amount)
        End If
        ' Amounts above this bound return a fixed resource string instead of being spelled out.
        If amount > 922337203685.47 Then
            Return CStr(BoxRibbonPosition(311358))
        End If
        units = CStr(BoxRibbonPosition(311412))
        digits = ResourceStrings.Messages.nhor3BWZG7d(311450)
        ' Rounding through Excel's worksheet Round turns the amount into a whole number of cents
        ' with no decimal point, so each character of cents is a digit.
        cents = CStr(CDec(ExcelTools.ExcelHelper.ExcelApp.WorksheetFunction.Round(amount * 100, 0)))
        position = Len(cents)
        length = position
        text = digitChar
        lastWasZero = False
        isZero = False
        Do While position >= 1
            digit = CInt(Mid(cents, length - position + 1, 1))
            digitChar = Mid(digits, digit + 1, 1)
            unitChar = Mid(units, position - 1 + 1, 1)
            position = position - 1
            isZero = (digit = 0)
            ' Zero digits are dropped unless their unit is one of the three listed units, which
            ' are always written so the magnitude stays visible.
            If Not isZero Or unitChar = ResourceStrings.Messages.nhor3BWZG7d(311474) Or unitChar = CStr(BoxRibbonPosition(32888)) Or unitChar = CStr(BoxRibbonPosition(32914)) Then
                If lastWasZero Then
                    If isZero Then
                        ' A zero at unit 32888 is skipped when the text already ends with unit
                        ' 311474, so that unit is not followed directly by a second one.
                        If Not (unitChar = CStr(BoxRibbonPosition(32888)) And Right(text, 1) = ResourceStrings.Messages.nhor3BWZG7d(311474)) Then
                            text = text & unitChar
                        End If
                    Else
                        ' A non-zero digit after a run of dropped zeros is preceded by the
                        ' separator string 62198.
                        text = text & ResourceStrings.Messages.nhor3BWZG7d(62198) & digitChar & unitChar
                    End If
                ElseIf isZero Then
                    text = text & unitChar
                Else
                    text = text & digitChar & unitChar
                End If
            End If
            ' A zero at unit 32914 does not count as a pending zero, so the next digit gets no
            ' separator.
            lastWasZero = isZero And unitChar <> CStr(BoxRibbonPosition(32914))
        Loop
        ' The closing suffix is added only when the text does not already end with string 32926.
        If Right(text, 1) <> ResourceStrings.Messages.nhor3BWZG7d(32926) Then
            text = text & ResourceStrings.Messages.nhor3BWZG7d(311480)
        End If
        Return text
    End Function

    Private Sub FormatSelectedRangeDecimals(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        Dim cell As Excel.Range
        Dim rounded As Double
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Try
                If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                    MsgBox(BoxRibbonPosition(241056), MsgBoxStyle.Critical, ResourceStrings.Messages.nhor3BWZG7d(572))
                    Return
                End If
                Dim rng As Excel.Range
                Dim inputText As String
                Dim decimals As Integer
                Dim app As Excel.Application = ExcelTools.ExcelHelper.ExcelApp
                ' Only a selection whose TypeName matches resource 624 is accepted.
                If TypeName(app.Selection) <> ResourceStrings.Messages.nhor3BWZG7d(624) Then
                    MsgBox(BoxRibbonPosition(42492), MsgBoxStyle.Critical, ResourceStrings.Messages.nhor3BWZG7d(572))
                    Return
                End If
                ' The selection is intersected with a sheet property fetched by name, so rng is
                ' Nothing when the two do not overlap.
                rng = app.Intersect(app.Selection, CallByName(app.ActiveSheet, ResourceStrings.Messages.nhor3BWZG7d(5908), CallType.Get))
                If rng Is Nothing Then
                    MsgBox(ResourceStrings.Messages.nhor3BWZG7d(42516), MsgBoxStyle.Critical, ResourceStrings.Messages.nhor3BWZG7d(572))
                    Return
                End If
                ' The default is 2. Cancelling returns an empty string and ends the method. Val
                ' reads only a leading number, so text such as "abc" becomes 0 decimals.
                inputText = InputBox(ResourceStrings.Messages.nhor3BWZG7d(311486), CStr(BoxRibbonPosition(287304)), CStr(2))
                If inputText = "" Then
                    Return
                End If
                decimals = CInt(Val(inputText))
                If decimals < 0 Then
                    MsgBox(BoxRibbonPosition(311530), MsgBoxStyle.Critical, ResourceStrings.Messages.nhor3BWZG7d(572))
                    Return
                End If
                ' Screen updating is turned off for the loop. The catch block turns it back on, so
                ' an error part way through the loop does not leave it off.
                app.ScreenUpdating = False
                ExcelHelpers.SheetTools.SpbtuFeF3V(rng, 0)
                For Each cell In rng
                    ' A cell is processed only when the TypeName of its value appears as a
                    ' substring of resource 223732. Other cells keep their contents and format.
                    If InStr(ResourceStrings.Messages.nhor3BWZG7d(223732), TypeName(cell.Value)) > 0 Then
                        ' Formula cells keep their formula: its first character is removed and the
                        ' rest is wrapped between resource text pieces, with the decimal count in
                        ' between. Constant cells are rounded in place instead.
                        If Left(CStr(cell.Formula), 1) = ResourceStrings.Messages.nhor3BWZG7d(42576) Then
                            inputText = CStr(cell.Formula)
                            inputText = Right(inputText, Len(inputText) - 1)
                            cell.Formula = ResourceStrings.Messages.nhor3BWZG7d(311556) & inputText & ResourceStrings.Messages.nhor3BWZG7d(10790) & CStr(decimals) & ResourceStrings.Messages.nhor3BWZG7d(10506)
                        Else
                            rounded = app.WorksheetFunction.Round(CDbl(cell.Value), decimals)
                            cell.Value = rounded
                        End If
                        If decimals = 0 Then
                            cell.NumberFormatLocal = BoxRibbonPosition(74950)
                        Else
                            ' The number format ends in one zero per decimal place, so 3 decimals
                            ' appends "000". Zero decimals uses a separate fixed format.
                            inputText = New String("0"c, decimals)
                            cell.NumberFormatLocal = CStr(BoxRibbonPosition(311574)) & inputText
                        End If
                    End If
                Next
                app.ScreenUpdating = True
                app = Nothing
                ExcelHelpers.SheetTools.j5UtFEy8cA(CStr(BoxRibbonPosition(311590)))
                MsgBox(BoxRibbonPosition(311610), MsgBoxStyle.Information, BoxRibbonPosition(572))
            Catch ex As Exception
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                MsgBox(ex.Message, MsgBoxStyle.Information, BoxRibbonPosition(572))
            End Try
        Else
            Dim itemFrm As New MessageDialog
            itemFrm.Tag = CallByName(sender, CStr(BoxRibbonPosition(63412)), CallType.Get)
            itemFrm.Show()
        End If
    End Sub

End Class
