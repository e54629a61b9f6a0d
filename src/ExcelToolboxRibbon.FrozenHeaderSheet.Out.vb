' Out of the build: the handlers of ExcelToolboxRibbon.OpenAbout.vb whose targets stand in no file under any name yet
' (README names each with what it waits for). They come back into ExcelToolboxRibbon.OpenAbout.vb once they compile.
Imports Microsoft.Office.Tools.Ribbon
Imports Excel = Microsoft.Office.Interop.Excel
Imports ResourceStrings

Partial Public Class ExcelToolboxRibbon

    ''' <summary>
    ''' POS starts at -1 and keeps that value when the loop finds nothing. A match returns its index
    ''' at once, so the first of several equal names wins.
    ''' </summary>
    Public Function POS(RG As Microsoft.Office.Tools.Ribbon.RibbonGallery, Name As String) As Integer
        Dim i As Integer, SI As Integer
        POS = -1
        For i = 0 To RG.Buttons.Count - 1
            If Name = RG.Buttons.Item(i).Name Then SI = i : Return SI
        Next
    End Function

    ''' <summary>
    ''' PreviewForm3 receives this ribbon instance through T before Show. This handler has no
    ''' Handles clause.
    ''' </summary>
    Private Sub OnOpenPreviewButtonClick(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim EF As New PreviewForm3 : EF.Tag = b.Tag : EF.T = Me : EF.Show()
        Else
            Dim JX As New MessageDialog : JX.Tag = b.Tag : JX.Show()
        End If
    End Sub

    Private Sub OnOpenInfoButtonClick(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles SecondaryButton.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim SF As New SettingsForm : SF.Tag = b.Tag : SF.Show()
        Else
            Dim JX As New MessageDialog : JX.Tag = b.Tag : JX.Show()
        End If
    End Sub

    Private Sub OnOpenReportButtonClick(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles OptionButton.Click
        ' The test is written the other way round, but the outcome is the same as in the other
        ' launchers: a negative key state opens MessageDialog, and otherwise ReportForm opens.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim JX As New MessageDialog : JX.Tag = b.Tag : JX.Show()
        Else
            Dim RF As New ReportForm : RF.Tag = b.Tag : RF.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as OnFormatWorkbookClick, but with StringLookup texts in place of Messages,
    ''' SetWindowValue in place of ScrollRow, and RangeHelper.SheetTools recording the sheet. It has
    ''' no Handles clause.
    ''' </summary>
    Private Sub CreateFrozenHeaderSheet(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' A negative key state shows the dialog and returns before any workbook work.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim JX As New MessageDialog : JX.Tag = b.Tag : JX.Show()
            Return
        End If

        Dim dxph As Integer, dxpl As Integer
        Dim xjb As Boolean
        Dim myapp As Excel.Application
        Dim rg As Excel.Range
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox(StringLookup.GetString(214382), MsgBoxStyle.Critical, StringLookup.GetString(652))
                Return
            End If
            xjb = False
            myapp = ExcelTools.ExcelHelper.ExcelApp

            With myapp
                .ScreenUpdating = False
                ' These are full-sheet counts, for example 1048576 rows and 16384 columns in an
                ' .xlsx sheet, not the used range.
                dxph = .Cells.Rows.Count : dxpl = .Cells.Columns.Count

                ' A sheet is added only when both late-bound reads match. Here A1 must equal the
                ' string built around dxph, and xjb records the addition for MarkSheet.
                If CallByName(CallByName(.ActiveSheet, StringLookup.GetString(60990), CallType.Get), StringLookup.GetString(18208), CallType.Get) = StringLookup.GetString(40414) AndAlso CallByName(.Cells(1, 1), StringLookup.GetString(18372), CallType.Get) = StringLookup.GetString(281548) & dxph & StringLookup.GetString(17216) Then
                    .Worksheets.Add()
                    xjb = True
                End If

                ' rg holds every cell of the active sheet while it is formatted, and it is
                ' released once the formatting is done.
                rg = .Cells
                rg.Font.Name = StringLookup.GetString(281564)
                rg.Locked = False
                rg.NumberFormatLocal = StringLookup.GetString(216474)
                rg.ColumnWidth = 22
                CallByName(CallByName(rg.Rows(StringLookup.GetString(145036)), StringLookup.GetString(48622), CallType.Get), StringLookup.GetString(157436), CallType.Let, 5)
                CallByName(rg.Rows(StringLookup.GetString(145036)), StringLookup.GetString(11164), CallType.Let, 25)
                CallByName(rg.Rows(StringLookup.GetString(145036)), StringLookup.GetString(281578), CallType.Let, True)
                rg = Nothing

                ' A1 and A2 get the relative addresses of everything from row 3 down, each wrapped
                ' in stored strings. On a full-size sheet these are A3:XFD1048576 and A3:A1048576.
                CallByName(.Cells(1, 1), StringLookup.GetString(18372), CallType.Let, StringLookup.GetString(18106) & .Range(.Cells(3, 1), .Cells(dxph, dxpl)).Address(False, False, Excel.XlReferenceStyle.xlA1) & StringLookup.GetString(17216))
                CallByName(.Cells(2, 1), StringLookup.GetString(18372), CallType.Let, StringLookup.GetString(18106) & .Range(.Cells(3, 1), .Cells(dxph, 1)).Address(False, False, Excel.XlReferenceStyle.xlA1) & StringLookup.GetString(17216))
                ' The column cap works as in OnFormatWorkbookClick: more than 255 columns give
                ' A2:CV2 (column 100), and fewer keep the real width.
                CallByName(.Cells(2, 1), StringLookup.GetString(18390), CallType.Method, .Range(.Cells(2, 1), .Cells(2, IIf(dxpl > 255, 100, dxpl))))
                .ScreenUpdating = True

                ' Rows 1 to 4 (title rows) or rows 1 to 2 stay fixed together with column A.
                ' SetWindowValue receives the window and 2 only when title rows are used.
                If ExcelTools.ExcelHelper.UseTitleRows Then .ActiveWindow.SplitRow = 4 Else .ActiveWindow.SplitRow = 2
                .ActiveWindow.SplitColumn = 1 : .ActiveWindow.FreezePanes = True
                If ExcelTools.ExcelHelper.UseTitleRows Then SetWindowValue(ExcelTools.ExcelHelper.ExcelApp.ActiveWindow, 2)

                ' The member name for each late-bound call comes from StringLookup, so the member
                ' run on A3 is fixed by that table.
                CallByName(ExcelTools.ExcelHelper.ExcelApp.Cells(3, 1), StringLookup.GetString(46570), CallType.Method)
                RangeHelper.SheetTools.MarkSheet(CStr(CallByName(.ActiveSheet, StringLookup.GetString(13082), CallType.Get)), xjb)
                RangeHelper.SheetTools.ShowTip(StringLookup.GetString(281594))
            End With
            myapp = Nothing
        Catch ex As Exception
            ' myapp is still Nothing if the failure came before it was assigned; otherwise screen
            ' updating is switched back on before the message shows.
            If myapp IsNot Nothing Then myapp.ScreenUpdating = True
            MsgBox(ex.Message, MsgBoxStyle.Information, StringLookup.GetString(652))
        End Try

    End Sub

    ''' <summary>
    ''' Same launcher pattern, opening ViewerForm. It has no Handles clause.
    ''' </summary>
    Private Sub OnOpenViewerButtonClick(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim JX As New MessageDialog : JX.Tag = b.Tag : JX.Show()
        Else
            Dim VF As New ViewerForm : VF.Tag = b.Tag : VF.Show()
        End If
    End Sub
End Class
