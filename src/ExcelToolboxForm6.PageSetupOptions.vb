' Copies print layout from one Excel worksheet to another and keeps pairs of numeric up-down
' controls in order while the user edits them. CopyPageSetup reads page setup values from the
' source sheet and writes them to the target in separate guarded groups. The other handlers react
' to control events: they raise a second value to at least a first, push a dependent count one
' past it, enable controls from a checkbox, or show help and a message.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ExcelToolboxForm6
    Inherits System.Windows.Forms.Form

    Public WithEvents Check1 As System.Windows.Forms.CheckBox
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents KS_TopBT As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Copies from wsira to wsi, and only when at least one printer is installed. Each group has
    ''' its own empty Catch, so a failing group (say, print titles) is skipped while margins and
    ''' later groups are still copied.
    ''' </summary>
    Private Sub CopyPageSetup(ByVal wsira As Excel.Worksheet, ByVal wsi As Excel.Worksheet)
        If Not (System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count = 0) Then
            Try
                With wsi.PageSetup
                    Try
                        .PrintTitleRows = wsira.PageSetup.PrintTitleRows
                        .PrintTitleColumns = wsira.PageSetup.PrintTitleColumns
                    Catch ex As Exception
                    End Try

                    Try
                        .LeftHeader = wsira.PageSetup.LeftHeader
                        .CenterHeader = wsira.PageSetup.CenterHeader
                        .RightHeader = wsira.PageSetup.RightHeader
                        .LeftFooter = wsira.PageSetup.LeftFooter
                        .CenterFooter = wsira.PageSetup.CenterFooter
                        .RightFooter = wsira.PageSetup.RightFooter
                        .LeftMargin = wsira.PageSetup.LeftMargin
                        .RightMargin = wsira.PageSetup.RightMargin
                        .TopMargin = wsira.PageSetup.TopMargin
                        .BottomMargin = wsira.PageSetup.BottomMargin
                        .HeaderMargin = wsira.PageSetup.HeaderMargin
                        .FooterMargin = wsira.PageSetup.FooterMargin
                    Catch ex As Exception
                    End Try

                    Try
                        .PrintHeadings = wsira.PageSetup.PrintHeadings
                        .PrintGridlines = wsira.PageSetup.PrintGridlines
                    Catch ex As Exception
                    End Try

                    Try
                        .CenterHorizontally = wsira.PageSetup.CenterHorizontally
                        .CenterVertically = wsira.PageSetup.CenterVertically
                    Catch ex As Exception
                    End Try

                    Try
                        .Orientation = wsira.PageSetup.Orientation
                        ' The target is always set to black-and-white, whatever the source uses. A
                        ' failure here also skips the zoom copy below, since both sit in one Try.
                        Call ExcelTools.ExcelHelper.SetPrintBlackAndWhite(wsi, True)
                        ' Zoom is copied only when positive. A False zoom converts to 0 through
                        ' CInt and leaves the target's zoom unchanged.
                        If CInt(wsira.PageSetup.Zoom) > 0 Then .Zoom = wsira.PageSetup.Zoom
                    Catch ex As Exception
                    End Try

                    Try
                        ' Fit-to-pages values are set after zoom, in their own group.
                        .FitToPagesWide = wsira.PageSetup.FitToPagesWide
                        .FitToPagesTall = wsira.PageSetup.FitToPagesTall
                    Catch ex As Exception
                    End Try

                    Try
                        ' The print area is copied last, so a failure here cannot block the
                        ' earlier settings.
                        .PrintArea = wsira.PageSetup.PrintArea
                    Catch ex As Exception
                    End Try
                End With
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub OnApplyCheckChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Label21, Label22 and HeaderRowsUpDown are enabled exactly while CheckBox1 is checked.
        Dim isChecked As Boolean = CheckBox1.Checked
        Label21.Enabled = isChecked
        Label22.Enabled = isChecked
        HeaderRowsUpDown.Enabled = isChecked
    End Sub
    Private Sub ClearSavedText(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputText = ""
    End Sub
    Private Sub SyncFirstOptionState(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Keeps DDbth2 at or above DDbth1. With DDbth1 = 5 and DDbth2 = 3, DDbth2 becomes 5; then,
        ' if Check1 is checked, SplitCountUpDown becomes 6.
        If (DDbth2.Value < DDbth1.Value) Then DDbth2.Value = DDbth1.Value
        If (Check1.Checked) Then
            SplitCountUpDown.Value = DDbth2.Value + 1
        End If
    End Sub
    Private Sub RefreshLabelText(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (DDbth2.Value < DDbth1.Value) Then DDbth2.Value = DDbth1.Value
    End Sub
    Private Sub UpdateCountDisplay(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only a strictly smaller value is corrected. With SplitCountUpDown at 6 and
        ' HeaderRowsUpDown at 4, HeaderRowsUpDown becomes 7; equal values are left alone.
        If (HeaderRowsUpDown.Value < SplitCountUpDown.Value) Then
            HeaderRowsUpDown.Value = SplitCountUpDown.Value + 1
        End If
    End Sub
    Private Sub UpdateCountIfBelowLimit(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (HeaderRowsUpDown.Value < SplitCountUpDown.Value) Then
            HeaderRowsUpDown.Value = SplitCountUpDown.Value + 1
        End If
    End Sub
    Private Sub HandleNoOp(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub OpenHelpLink(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Tag is set before the form is passed to ShowHelp. OnHelpButtonClick passes the form
        ' without setting Tag, so it uses whatever Tag holds at that moment.
        Me.Tag = ResourceStrings.StringTable.GetString(329632)
        Call ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub
    Private Sub OnLinkLabelClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        MsgBox(GetLocalizedText(160264), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
    End Sub
    Private Sub OnCloseRequested(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub OnHelpButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub
    Private Sub UpdateBottomBorderChecks(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Same clamp as SyncFirstOptionState, applied to the Quick pair. CountUpDown follows only
        ' if KS_TopBT was already checked, and KS_TopBT is checked only after that test. So the
        ' first change made while it is unchecked does not update the count.
        If (Me.QuickSecondUpDown.Value < Me.QuickFirstUpDown.Value) Then Me.QuickSecondUpDown.Value = Me.QuickFirstUpDown.Value
        If (KS_TopBT.Checked) Then
            Me.CountUpDown.Value = Me.QuickSecondUpDown.Value + 1
        End If
        KS_TopBT.Checked = True
    End Sub
    Private Sub UpdateTopBorderChecks(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (Me.QuickSecondUpDown.Value < Me.QuickFirstUpDown.Value) Then Me.QuickSecondUpDown.Value = Me.QuickFirstUpDown.Value
        ' Clamps the Quick pair without touching CountUpDown, but still checks KS_TopBT.
        KS_TopBT.Checked = True
    End Sub
    Private Sub UpdateTopCountDisplay(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Keeps QuickColumnsUpDown above CountUpDown. With CountUpDown at 4 and QuickColumnsUpDown
        ' at 2, QuickColumnsUpDown becomes 5.
        If (Me.QuickColumnsUpDown.Value < Me.CountUpDown.Value) Then
            Me.QuickColumnsUpDown.Value = Me.CountUpDown.Value + 1
        End If
    End Sub
    Private Sub UpdateBottomCountDisplay(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (Me.QuickColumnsUpDown.Value < Me.CountUpDown.Value) Then
            Me.QuickColumnsUpDown.Value = Me.CountUpDown.Value + 1
        End If
        ' Unlike UpdateTopCountDisplay, this also checks BottomEnabledBox on every call.
        BottomEnabledBox.Checked = True
    End Sub

End Class
