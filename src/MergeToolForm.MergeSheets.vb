Imports ExcelTools
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class MergeToolForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When checked, each source sheet is copied after the target workbook's last sheet before its
    ''' content is merged.
    ''' </summary>
    Public WithEvents Option5 As System.Windows.Forms.RadioButton
    Public WithEvents Option6 As System.Windows.Forms.RadioButton

#Region "合并工作簿"
    ''' <summary>
    ''' Entries and Keywords are read as parallel arrays from index 1 upward: Entries(k) is a
    ''' workbook path and Keywords(k) a sheet name in it. The ReportOptions dialog runs between
    ''' clearing them and reading them. If they are still Nothing afterwards, UBound throws and the
    ''' Catch block reports the error and restores Excel's settings.
    ''' </summary>
    Private Sub MergeSheets()
        Dim firstSheet As Excel.Worksheet
        Dim targetBook As Excel.Workbook
        Dim bookName As String
        Dim hasNewFormat As Boolean
        Dim lastIndex As Integer, index As Integer
        Dim app As Excel.Application
        Dim lastSheet As Integer, k As Integer, version As Integer
        Dim sourceBook As Excel.Workbook = Nothing
        Dim sourceSheet As Excel.Worksheet = Nothing
        Dim targetSheet As Excel.Worksheet = Nothing
        Dim activeSheet As Excel.Worksheet
        Dim progress As New 进度()
        Try
            Me.Hide()
            ExcelHelper.Entries = Nothing
            ExcelHelper.Keywords = Nothing
            ' An empty Excel instance gets a new workbook, so that ActiveSheet below is not
            ' Nothing.
            If ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                ExcelHelper.ExcelApp.Workbooks.Add()
            End If
            firstSheet = ExcelHelper.ExcelApp.ActiveSheet
            ExcelHelper.IsSheetBlank(firstSheet, True)

            Dim options As New ReportOptions()
            options.cWJJ.Checked = CwjjCheck.Checked
            options.Czml.Checked = CzmlCheck.Checked
            options.Option1_Checked = False
            options.Option2_Checked = True
            options.ShowDialog()
            ' A count of zero ends the run with the form shown again and nothing merged.
            If options.SelectedCount = 0 Then
                Me.Show()
                Return
            End If

            ' At most 65536 rows is the row limit of the older sheet format. Here one entry whose
            ' last five characters, lower-cased, match either resource text stops the run before
            ' any workbook is opened.
            If CType(ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet).Rows.Count <= 65536 Then
                hasNewFormat = False
                lastIndex = UBound(ExcelHelper.Entries)
                For index = 1 To lastIndex
                    If LCase(Strings.Right(ExcelHelper.Entries(index), 5)) = CStr(GetResourceText(58700)) Or LCase(Strings.Right(ExcelHelper.Entries(index), 5)) = ResourceLoader.StringResources.GetString(58714) Then
                        hasNewFormat = True
                        Exit For
                    End If
                Next
                If hasNewFormat Then
                    MsgBox(GetResourceText(158152), MsgBoxStyle.Critical, GetResourceText(3290))
                    Return
                End If
            End If

            ' Excel does not allow sheets to be added to a workbook with protected structure, so
            ' the run stops before alerts and screen updating are turned off.
            If ExcelHelper.ExcelApp.ActiveWorkbook.ProtectStructure Then
                MsgBox(ResourceLoader.StringResources.GetString(537184), MsgBoxStyle.Critical, ResourceLoader.StringResources.GetString(3290))
                Return
            End If

            targetBook = ExcelHelper.ExcelApp.ActiveWorkbook
            version = CInt(ExcelHelper.ExcelApp.Version)
            app = ExcelHelper.ExcelApp
            ' Both are switched back on at the end of the loop and in the Catch block.
            ExcelHelper.ExcelApp.DisplayAlerts = False
            ExcelHelper.ExcelApp.ScreenUpdating = False
            progress.Show()
            lastSheet = UBound(ExcelHelper.Keywords)
            For k = 1 To lastSheet
                progress.Label2.Text = ExcelHelper.Keywords(k)
                ' This lets the progress label repaint while Excel is busy.
                Application.DoEvents()
                ' An entry pointing at the target workbook itself is never copied into itself.
                If ExcelHelper.Entries(k) = targetBook.FullName Then Continue For
                ' One source workbook stays open while consecutive entries name the same file. For
                ' entries A, A, B, A is opened once and closed when B comes up, and B is closed
                ' after the loop.
                If sourceBook IsNot Nothing Then
                    If ExcelHelper.Entries(k) = sourceBook.FullName Then
                        sourceSheet = sourceBook.Sheets(ExcelHelper.Keywords(k))
                    Else
                        sourceBook.Close(False)
                        ' Cleared at once, so that a file that then fails to open is not closed
                        ' a second time when the error ends the run.
                        sourceBook = Nothing
                        sourceBook = app.Workbooks.Open(ExcelHelper.Entries(k))
                        sourceSheet = sourceBook.Sheets(ExcelHelper.Keywords(k))
                    End If
                Else
                    sourceBook = app.Workbooks.Open(ExcelHelper.Entries(k))
                    sourceSheet = sourceBook.Sheets(ExcelHelper.Keywords(k))
                End If
                bookName = NormalizeText(sourceBook.Name)
                ' A sheet that matches both tests, on its used-range address and on a property of
                ' its first cell read by name, is skipped without copying.
                If sourceSheet.UsedRange.Address = ResourceLoader.StringResources.GetString(29028) And CStr(CallByName(sourceSheet.Cells(1, 1), CStr(GetResourceText(10206)), CallType.Get)) = CStr(GetResourceText(21124)) Then Continue For
                If Option5.Checked Then
                    sourceSheet.Copy(After:=targetBook.Sheets(targetBook.Sheets.Count))
                    ' For Excel versions below 12, CopySheetValues then rewrites the copy's cells
                    ' whose formula text is 255 characters or longer.
                    If version < 12 Then
                        activeSheet = targetBook.ActiveSheet
                        CopySheetValues(sourceSheet, activeSheet)
                    End If
                End If
                If Option6.Checked Then
                    sourceSheet.Copy(Before:=targetBook.Sheets(1))
                    If version < 12 Then
                        activeSheet = targetBook.ActiveSheet
                        CopySheetValues(sourceSheet, activeSheet)
                    End If
                End If
                ' After Worksheet.Copy, Excel makes the new copy the active sheet. If neither
                ' option is checked, this is whatever sheet was active.
                targetSheet = targetBook.ActiveSheet
                MergeSheetContent(sourceSheet, targetSheet, bookName)
            Next

            ' The last source workbook stays open until here, because the loop only closes a book
            ' when the path changes.
            Me.Close()
            progress.Close()
            If sourceBook IsNot Nothing Then
                sourceBook.Close(False)
            End If
            sourceBook = Nothing
            ExcelHelper.ExcelApp.ScreenUpdating = True
            ExcelHelper.ExcelApp.DisplayAlerts = True
            app = Nothing
        Catch ex As Exception
            ExcelHelper.MsgErr()
            If sourceBook IsNot Nothing Then
                sourceBook.Close(False)
            End If
            If Me IsNot Nothing Then
                Me.Close()
            End If
            If progress IsNot Nothing Then
                progress.Close()
            End If
            ExcelHelper.ExcelApp.ScreenUpdating = True
            ExcelHelper.ExcelApp.DisplayAlerts = True
        End Try
    End Sub

    ''' <summary>
    ''' Cells are matched by the same row and column, so SH2 must have SH1's layout, as a fresh copy
    ''' does. The first failure shows its message and ends the walk.
    ''' </summary>
    Public Sub CopySheetValues(ByRef SH1 As Excel.Worksheet, ByRef SH2 As Excel.Worksheet)
        Dim cell As Excel.Range
        Dim formulaText As String
        Try
            For Each cell In SH1.UsedRange
                formulaText = CStr(cell.Formula)
                ' A formula of 300 characters is written again through the property named by the
                ' resource text. One of 254 is left as Copy produced it.
                If Len(formulaText) >= 255 Then
                    CallByName(SH2.Cells(cell.Row, cell.Column), ResourceLoader.StringResources.GetString(48800), CallType.Let, formulaText)
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
        End Try
    End Sub
#End Region
End Class
