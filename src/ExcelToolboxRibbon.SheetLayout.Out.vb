' Out of the build: the handlers of ExcelToolboxRibbon.AboutHelpAndSuperMerge.vb whose targets stand in no file under any name yet
' (README names each with what it waits for). They come back into ExcelToolboxRibbon.AboutHelpAndSuperMerge.vb once they compile.
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports StringResources

Partial Public Class ExcelToolboxRibbon

    ''' <summary>
    ''' With Ctrl held, MessageDialog is shown and Exit Sub returns early. Otherwise ConfigForm3
    ''' receives the sender's Tag and, through Instance(Me), a reference to this ribbon before it is
    ''' shown.
    ''' </summary>
    Private Sub OnInfoButtonClick(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)

        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim fm0 As New MessageDialog
            fm0.Tag = sender.tag
            fm0.Show()
            Exit Sub
        End If
        Dim fm As New ConfigForm3
        fm.Tag = sender.tag
        fm.Instance(Me)
        fm.Show()

    End Sub

    Private Sub OnResultButtonClick(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)


        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim fm0 As New MessageDialog
            fm0.Tag = sender.tag
            ' ShowDialog makes this MessageDialog modal, so the click handler blocks until the
            ' dialog closes, unlike the modeless Show used elsewhere.
            fm0.ShowDialog()
            Exit Sub
        End If
        Dim fm As New ResultForm
        fm.Tag = sender.tag
        fm.Show()
    End Sub

    Private Sub FormatSheetLayout(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)


        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim fm As New MessageDialog
            fm.Tag = sender.tag
            fm.Show()
            Exit Sub
        End If

        Dim ExcelApp As Excel.Application
        Dim Rng As Excel.Range
        Dim sp As Boolean, n As Integer, M As Integer

        Try
            ' The workbook check runs before ScreenUpdating is switched off, so leaving here never
            ' needs to restore screen updating.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox(StringLookup.GetString(245714), MsgBoxStyle.Critical, StringLookup.GetString(1158))
                Exit Sub
            End If
            sp = False
            ExcelApp = ExcelTools.ExcelHelper.ExcelApp
            ExcelApp.ScreenUpdating = False
            ' n and M are the grid's row and column counts. On a 1,048,576 by 16,384 grid, the
            ' later relative address for rows 3 to n over all columns is A3:XFD1048576.
            n = ExcelApp.Cells.Rows.Count
            M = ExcelApp.Cells.Columns.Count

            ' Two nested guards decide whether to add a sheet. A property of the active sheet,
            ' with names taken from the string table, must differ from a table string, and cell
            ' A1's looked-up property must differ from text built around n. Only then does
            ' Worksheets.Add insert a sheet, which becomes active, and sp records this for
            ' ApplySheetLayout.
            If CallByName(CallByName(ExcelApp.ActiveSheet, StringLookup.GetString(2032), CallType.Get), StringLookup.GetString(8396), CallType.Get) <> StringLookup.GetString(8414) Then
                If CallByName(ExcelApp.Cells(1, 1), StringLookup.GetString(25712), CallType.Get) <> StringLookup.GetString(315560) & CStr(n) & StringLookup.GetString(12886) Then
                    ExcelApp.Worksheets.Add()
                    sp = True
                End If
            End If

            ' Rng covers every cell of the now-active sheet, so the font, unlocking, number format
            ' and column width of 22 characters apply to the whole grid.
            Rng = ExcelApp.Cells
            Rng.Font.Name = StringLookup.GetString(315576)
            Rng.Locked = False
            Rng.NumberFormatLocal = StringLookup.GetString(35348)
            Rng.ColumnWidth = 22
            CallByName(CallByName(Rng.Rows(StringLookup.GetString(171116)), StringLookup.GetString(67992), CallType.Get), StringLookup.GetString(84360), CallType.Let, 5)
            CallByName(Rng.Rows(StringLookup.GetString(171116)), StringLookup.GetString(2638), CallType.Let, 25)
            CallByName(Rng.Rows(StringLookup.GetString(171116)), StringLookup.GetString(315590), CallType.Let, True)
            Rng = Nothing

            ' A1 and A2 receive table strings wrapped around relative A1 addresses from
            ' Address(False, False, xlA1). A1 covers rows 3..n across all M columns, and A2 covers
            ' column A over rows 3..n.
            CallByName(ExcelApp.Cells(1, 1), StringLookup.GetString(25712), CallType.Let, StringLookup.GetString(25478) & ExcelApp.Range(ExcelApp.Cells(3, 1), ExcelApp.Cells(n, M)).Address(False, False, Excel.XlReferenceStyle.xlA1) & StringLookup.GetString(12886))
            CallByName(ExcelApp.Cells(2, 1), StringLookup.GetString(25712), CallType.Let, StringLookup.GetString(25478) & ExcelApp.Range(ExcelApp.Cells(3, 1), ExcelApp.Cells(n, 1)).Address(False, False, Excel.XlReferenceStyle.xlA1) & StringLookup.GetString(12886))
            ' The method called on A2 receives row 2 from column 1 to column M, capped at column
            ' 100 when M exceeds 255. For example, 16,384 columns give A2:CV2, while 50 columns
            ' give A2:AX2.
            CallByName(ExcelApp.Cells(2, 1), StringLookup.GetString(25730), CallType.Method, ExcelApp.Range(ExcelApp.Cells(2, 1), ExcelApp.Cells(2, IIf(M > 255, 100, M))))

            ExcelApp.ScreenUpdating = True

            ' UseTitleRows picks split row 4 or 2. Together with SplitColumn 1, FreezePanes then
            ' holds the rows above the split and column A in place.
            If ExcelTools.ExcelHelper.UseTitleRows Then
                ExcelApp.ActiveWindow.SplitRow = 4
            Else
                ExcelApp.ActiveWindow.SplitRow = 2
            End If
            ExcelApp.ActiveWindow.SplitColumn = 1
            ExcelApp.ActiveWindow.FreezePanes = True
            If ExcelTools.ExcelHelper.UseTitleRows Then
                ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.ScrollRow = 2
            End If

            CallByName(ExcelTools.ExcelHelper.ExcelApp.Cells(3, 1), StringLookup.GetString(2242), CallType.Method)

            ' The active sheet's looked-up property, converted to text, is passed with sp to
            ' TextHelper.ApplySheetLayout. RunTextCommand then runs with a string-table argument.
            TextHelper.ApplySheetLayout(CStr(CallByName(ExcelApp.ActiveSheet, StringLookup.GetString(4068), CallType.Get)), sp)
            RunTextCommand(StringLookup.GetString(315606))

            ExcelApp = Nothing
        Catch ex As Exception
            ' ExcelApp is still Nothing if the failure came before its assignment, so this test
            ' avoids a second exception. Otherwise screen updating is restored before the message
            ' box.
            If ExcelApp IsNot Nothing Then ExcelApp.ScreenUpdating = True
            MsgBox(ex.Message, MsgBoxStyle.Information, StringLookup.GetString(1158))
        End Try
    End Sub
End Class
