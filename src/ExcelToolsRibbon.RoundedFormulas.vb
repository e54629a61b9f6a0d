' Ribbon click handlers that either open a form or act on the selected cells of the running Excel
' instance reached through ExcelTools.ExcelHelper.ExcelApp. Every handler first reads
' WorkbookHelpers.AddInHelpers.GetKeyState(17). On a negative result it shows a MessageDialog
' whose Tag is read by name from the sender, instead of doing its normal work. FillRoundedFormulas
' and ConvertSelectedValues check the workbook and selection first, call RangeHelper.PrepareRange
' on the target, then rewrite each qualifying cell and report through RangeHelper.SetStatus.
Imports Microsoft.Office.Tools.Ribbon
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ExcelToolsRibbon
    Inherits RibbonBase

    ''' <summary>
    ''' A non-negative key state opens a new SecondaryForm; a negative one shows the tag dialog, and
    ''' the same branch recurs in the handlers below.
    ''' </summary>
    Private Sub OpenConfiguredForm(ByVal e As Object, ByVal m As RibbonControlEventArgs)
        Dim frm As SecondaryForm
        Dim tagFrm As TagForm

        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            frm = New SecondaryForm()
            frm.Show()
        Else
            tagFrm = New MessageDialog()
            ' The Tag value is fetched late-bound through CallByName, so the sender must expose a
            ' readable member with that looked-up name at runtime, or the call throws outside any
            ' Try.
            tagFrm.Tag = CallByName(e, StringLookup.GetString(17908), CallType.Get)
            tagFrm.Show()
        End If
    End Sub

    Private Sub FillRoundedFormulas(ByVal e As Object, ByVal m As RibbonControlEventArgs)
        Dim tagFrm As TagForm
        Dim cell As Excel.Range
        Dim roundedValue As Double
        Dim digits As Integer
        Dim target As Excel.Range
        Dim text As String

        ' Unlike the form openers, this handler returns right after the tag dialog, so no rounding
        ' happens on a negative key state.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            tagFrm = New MessageDialog()
            tagFrm.Tag = CallByName(e, StringLookup.GetString(17908), CallType.Get)
            tagFrm.Show()
            Return
        End If

        Try
            ' Exits before Selection or ActiveSheet are read, since both depend on an open
            ' workbook.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox(StringLookup.GetString(18056), MsgBoxStyle.Critical, StringLookup.GetString(18102))
                Return
            End If
            With ExcelTools.ExcelHelper.ExcelApp
                If TypeName(.Selection) <> StringLookup.GetString(18404) Then
                    MsgBox(StringLookup.GetString(19232), MsgBoxStyle.Critical, StringLookup.GetString(18102))
                    Return
                End If
                ' Limits the work to the part of the selection that overlaps the range read from
                ' the active sheet; with no overlap Intersect returns Nothing.
                target = .Intersect(CType(.Selection, Excel.Range), CType(CallByName(.ActiveSheet, StringLookup.GetString(18110), CallType.Get), Excel.Range))
                If target Is Nothing Then
                    MsgBox(StringLookup.GetString(19256), MsgBoxStyle.Critical, StringLookup.GetString(18102))
                    Return
                End If
                text = InputBox(StringLookup.GetString(19278), StringLookup.GetString(19324), CStr(2))
                ' InputBox gives an empty string when cancelled or cleared, so that ends the
                ' handler without a message.
                If text = "" Then Return
                ' Val reads the leading number and CInt rounds it, so "2.7" gives 3 and text with
                ' no leading number gives 0.
                digits = CInt(Val(text))
                If digits < 0 Then
                    MsgBox(StringLookup.GetString(19332), MsgBoxStyle.Critical, StringLookup.GetString(18102))
                    Return
                End If
                ' Screen updating is off during the per-cell loop and is switched back on after it
                ' or in the Catch block.
                .ScreenUpdating = False
                RangeHelper.PrepareRange(target, 0)

                For Each cell In target
                    ' A cell qualifies only when the type name of its value occurs somewhere
                    ' inside the looked-up string; other cells are left untouched.
                    If InStr(StringLookup.GetString(19064), TypeName(cell.Value)) > 0 Then
                        If Left(CStr(cell.Formula), 1) = StringLookup.GetString(19358) Then
                            text = CStr(cell.Formula)
                            ' Drops the single leading character that matched the looked-up
                            ' prefix, so the remaining formula body can be wrapped with the digit
                            ' count inserted into it.
                            text = Right(text, Len(text) - 1)
                            cell.Formula = StringLookup.GetString(19364) & text & StringLookup.GetString(19382) & digits & StringLookup.GetString(18198)
                        Else
                            ' Constant cells are rounded once through the worksheet Round
                            ' function, so 1.236 with digits 2 is stored as 1.24.
                            roundedValue = .WorksheetFunction.Round(CDbl(cell.Value), digits)
                            cell.Value = roundedValue
                        End If
                        If digits = 0 Then
                            cell.NumberFormatLocal = StringLookup.GetString(19388)
                        Else
                            ' digits 3 builds "000", appended to the looked-up format prefix so
                            ' the displayed decimals match the rounding.
                            text = New String("0"c, digits)
                            cell.NumberFormatLocal = StringLookup.GetString(19402) & text
                        End If
                    End If
                Next

                .ScreenUpdating = True
            End With
            RangeHelper.SetStatus(StringLookup.GetString(19418))
            MsgBox(StringLookup.GetString(19438), MsgBoxStyle.Information, StringLookup.GetString(18102))
        Catch ex As Exception
            ' An exception may skip the earlier restore, so screen updating is switched back on
            ' here before the message.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            MsgBox(ex.Message, MsgBoxStyle.Information, StringLookup.GetString(18102))
        End Try
    End Sub

    ''' <summary>
    ''' Opens a new ToolboxForm24 on a non-negative key state, otherwise the tag dialog.
    ''' </summary>
    Private Sub ApplyFormSettings(ByVal e As Object, ByVal m As RibbonControlEventArgs)
        Dim tagFrm As TagForm
        Dim frm As ToolboxForm24

        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            frm = New ToolboxForm24()
            frm.Show()
        Else
            tagFrm = New MessageDialog()
            tagFrm.Tag = CallByName(e, StringLookup.GetString(17908), CallType.Get)
            tagFrm.Show()
        End If
    End Sub

    Private Sub ConvertSelectedValues(ByVal e As Object, ByVal m As RibbonControlEventArgs)
        Dim tagFrm As TagForm
        Dim cellValue As Object
        Dim cell As Excel.Range
        Dim target As Excel.Range
        Dim answer As Integer
        Dim sheet As Excel.Worksheet

        ' A negative key state shows the tag dialog and skips the conversion entirely.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            tagFrm = New MessageDialog()
            tagFrm.Tag = CallByName(e, StringLookup.GetString(17908), CallType.Get)
            tagFrm.Show()
            Return
        End If

        Try
            With ExcelTools.ExcelHelper.ExcelApp
                sheet = CType(.ActiveSheet, Excel.Worksheet)
                ' A selection of another type, or no data range, ends the handler without any
                ' message.
                If TypeName(.Selection) <> StringLookup.GetString(18404) Then Return
                target = ExcelHost.GetDataRange(CType(.Selection, Excel.Range), 3)
                If target Is Nothing Then Return
                ' Yes converts numeric text to numbers, No writes numeric values back with a
                ' looked-up prefix, and Cancel stops before PrepareRange.
                answer = MsgBox(StringLookup.GetString(19460), MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, StringLookup.GetString(18102))
                If answer = MsgBoxResult.Cancel Then Return
                RangeHelper.PrepareRange(target, 0)

                For Each cell In target
                    cellValue = cell.Value
                    If answer = MsgBoxResult.Yes Then
                        If TypeName(cellValue) = StringLookup.GetString(19556) AndAlso IsNumeric(cellValue) Then
                            ' CDbl reads the text with the current locale, as IsNumeric
                            ' does, so separators are handled the same way.
                            cell.Value = CDbl(cellValue)
                        End If
                    ElseIf IsNumeric(cellValue) Then
                        ' In the No branch IsNumeric accepts both numbers and numeric text, and
                        ' CStr formats the value with the current locale.
                        cell.Value = StringLookup.GetString(19572) & CStr(cellValue)
                    End If
                Next
            End With
            ' Screen updating is never turned off in this handler, so the Catch block only reports
            ' the message.
            RangeHelper.SetStatus(StringLookup.GetString(19578))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, StringLookup.GetString(18102))
        End Try
    End Sub

    ''' <summary>
    ''' ExcelHost.ShowMainForm runs on a non-negative key state.
    ''' </summary>
    Private Sub OpenMainForm(ByVal e As Object, ByVal m As RibbonControlEventArgs)
        Dim tagFrm As TagForm

        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ExcelHost.ShowMainForm()
        Else
            tagFrm = New MessageDialog()
            tagFrm.Tag = CallByName(e, StringLookup.GetString(17908), CallType.Get)
            tagFrm.Show()
        End If
    End Sub

    ''' <summary>
    ''' ExcelHost.LoadForm runs on a non-negative key state.
    ''' </summary>
    Private Sub LoadFormWithTag(ByVal e As Object, ByVal m As RibbonControlEventArgs)
        Dim tagFrm As TagForm

        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ExcelHost.LoadForm()
        Else
            tagFrm = New MessageDialog()
            tagFrm.Tag = CallByName(e, StringLookup.GetString(17908), CallType.Get)
            tagFrm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Calls OpenPanel on a non-negative key state.
    ''' </summary>
    Private Sub ShowTaggedPanel(ByVal e As Object, ByVal m As RibbonControlEventArgs)
        Dim tagFrm As TagForm

        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            OpenPanel()
        Else
            tagFrm = New MessageDialog()
            tagFrm.Tag = CallByName(e, StringLookup.GetString(17908), CallType.Get)
            tagFrm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Shows a new AboutForm on a non-negative key state.
    ''' </summary>
    Private Sub ShowMainPanel(ByVal e As Object, ByVal m As RibbonControlEventArgs)
        Dim tagFrm As TagForm

        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim frm As New AboutForm()
            frm.Show()
        Else
            tagFrm = New MessageDialog()
            tagFrm.Tag = CallByName(e, StringLookup.GetString(17908), CallType.Get)
            tagFrm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Shows a new ReportForm2 on a non-negative key state.
    ''' </summary>
    Private Sub OpenReportForm(ByVal e As Object, ByVal m As RibbonControlEventArgs)
        Dim frm As ReportForm2
        Dim tagFrm As TagForm

        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            frm = New ReportForm2()
            frm.Show()
        Else
            tagFrm = New MessageDialog()
            tagFrm.Tag = CallByName(e, StringLookup.GetString(17908), CallType.Get)
            tagFrm.Show()
        End If
    End Sub
End Class
