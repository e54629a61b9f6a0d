' Exports shapes from a collected list of workbooks into files in a folder the user picks.
' OnExportClick fills ExcelHelper.State with file paths, picks a file type from the option
' buttons, asks for the folder, then walks the list. For each file it reuses the open workbook or
' opens it and passes it to ExportShapesOfWorkbook. That method walks the shapes on each
' unprotected sheet and calls CopyShapeToFile with a running number shared through a ByRef count.
' Screen updating and link prompts stay off during the loop and are turned back on when it
' finishes, is cancelled or fails.
Imports Microsoft.Office.Interop
Imports EXCEL必备工具箱.ExcelHost
Imports EXCEL必备工具箱.ResourceLoader

Partial Public Class ToolboxForm5
    Inherits System.Windows.Forms.Form

    Private Sub OnExportClick(sender As Object, e As EventArgs)
        Dim app As Excel.Application
        Dim openNames As List(Of String)
        Dim fileType As String
        Dim exportedCount As Integer
        Dim folder As String
        Dim dialog As FolderBrowserDialog
        Dim lastIndex As Integer
        Dim index As Integer
        Dim activeSheet As Excel.Worksheet
        Dim fileName As String
        Dim book As Excel.Workbook
        Try
            ' CollectFiles leaves its result in ExcelHelper.State, and the rest of the method
            ' reads that shared value.
            ExcelTools.ExcelHelper.CollectFiles(RadioFold.Checked, Czml.Checked, True, "", StringResources.GetString(58262), StringResources.GetString(19214))
            ' State can hold a non-array value; when its type name matches the stored string and
            ' the value is False, the form closes without exporting.
            If TypeName(ExcelTools.ExcelHelper.State) = StringResources.GetString(34912) Then
                If ExcelTools.ExcelHelper.State = False Then
                    Me.Close()
                    Return
                End If
            End If
            ' The loop below reads State from index 1, so an upper bound of 0 means an empty list;
            ' an upper bound of 3 means paths at indexes 1 to 3.
            If ExcelTools.ExcelHelper.State Is Nothing OrElse UBound(ExcelTools.ExcelHelper.State, 1) = 0 Then
                MsgBox(StringResources.GetString(34930), MsgBoxStyle.Information, StringResources.GetString(3290))
                Me.Close()
                Return
            End If

            app = ExcelTools.ExcelHelper.ExcelApp
            openNames = ExcelTools.ExcelHelper.GetWorkbookNames()
            fileName = ""
            book = Nothing
            ' Adding a workbook when none is open gives ActiveSheet, which is read before each
            ' file is opened, a sheet to return.
            If GetWorkbooksCount(app.Workbooks) = 0 Then
                app.Workbooks.Add()
            End If

            ' Each later Checked test overwrites fileType, so the last checked option wins, and
            ' option 0 leaves it empty.
            fileType = ""
            If PositionOption0.Checked Then
                fileType = ""
            End If
            If GetP1(Me).Checked Then
                fileType = StringResources.GetString(57390)
            End If
            If PositionOption2.Checked Then
                fileType = StringResources.GetString(57400)
            End If
            If GetP3(Me).Checked Then
                fileType = StringResources.GetString(57412)
            End If
            If PositionOption4.Checked Then
                fileType = CStr(GetIndexedItem(57426))
            End If
            If PositionOption5.Checked Then
                fileType = StringResources.GetString(57434)
            End If

            exportedCount = 0
            folder = ""
            dialog = New FolderBrowserDialog
            ' The dialog starts at the saved folder only when the stored setting differs from the
            ' missing-argument value.
            If CStr(GetMissingArgument()) <> CStr(ExcelTools.ExcelHelper.ReadSetting(StringResources.GetString(19518))) Then
                dialog.SelectedPath = ExcelTools.ExcelHelper.ReadSetting(StringResources.GetString(19518))
            End If
            dialog.Description = StringResources.GetString(58306)
            dialog.ShowNewFolderButton = True
            If dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                folder = dialog.SelectedPath
                ExcelTools.ExcelHelper.WriteSetting(StringResources.GetString(19518), folder)
            End If
            ' Cancelling the dialog leaves folder empty, and the method returns before any Excel
            ' setting has been changed.
            If folder = "" Then
                Return
            End If
            If Strings.Right(folder, 1) = StringResources.GetString(17706) Then
                folder = Strings.Left(folder, Len(folder) - 1)
            End If

            app.ScreenUpdating = False
            app.AskToUpdateLinks = False
            SetControlsEnabled(True)
            ProgressBar2.Value = 0
            ' Maximum equals the file count, and Value rises by one per file before that file is
            ' handled, so it reaches Maximum on the last file.
            ProgressBar2.Maximum = UBound(ExcelTools.ExcelHelper.State, 1)
            lastIndex = UBound(ExcelTools.ExcelHelper.State, 1)
            For index = 1 To lastIndex
                fileName = CStr(ExcelTools.ExcelHelper.State(index))
                GetProgressBar2(Me).Value += 1
                Application.DoEvents()
                ' DoEvents lets UI events run first, so a flag set meanwhile stops the run before
                ' the next file and restores the Excel settings.
                If _hasPendingChange Then
                    ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                    Return
                End If
                ReadStoredNumber(fileName)
                ' Workbooks are matched by file name alone; a book open before the run is reused,
                ' and any other is opened with False as its second argument.
                If openNames.Contains(ExcelTools.ExcelHelper.GetLastPathSegment(fileName)) Then
                    book = ExcelTools.ExcelHelper.ExcelApp.Workbooks(ExcelTools.ExcelHelper.GetLastPathSegment(fileName))
                Else
                    activeSheet = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)
                    ExcelTools.ExcelHelper.IsSheetBlank(activeSheet, True)
                    book = ExcelTools.ExcelHelper.ExcelApp.Workbooks.Open(fileName, False)
                End If
                ExportShapesOfWorkbook(book, fileType, folder, exportedCount)
                ' Only workbooks absent from the pre-run list are closed, and they close without
                ' saving.
                If Not openNames.Contains(book.Name) Then
                    book.Close(False)
                End If
            Next

            app.ScreenUpdating = True
            app.AskToUpdateLinks = True
            app.DisplayAlerts = True
            SetControlsEnabled(False)
            ExcelTools.ExcelHelper.State = Nothing
            Me.Hide()
            ExcelTools.ExcelHelper.ExcelApp.CutCopyMode = False
            ' With no exports the message adds an extra detail string; otherwise the count is
            ' formatted into the message and the folder is opened.
            If exportedCount <= 0 Then
                Dim detail As String = CStr(GetIndexedItem(58338))
                MsgBox(StringResources.GetString(57882) & detail, MsgBoxStyle.Information, GetIndexedItem(3290))
            Else
                MsgBox(String.Format(StringResources.GetString(57650), exportedCount), MsgBoxStyle.Information, StringResources.GetString(3290))
            End If
            If exportedCount > 0 Then
                Process.Start(folder)
            End If
            app = Nothing
        Catch ex As Exception
            ' The error path turns screen updating and link prompts back on but leaves
            ' DisplayAlerts untouched.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
            SetControlsEnabled(False)
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' count is ByRef, so numbering continues across workbooks; after 5 exports the next shape
    ''' receives 6, and count then becomes 6.
    ''' </summary>
    Private Sub ExportShapesOfWorkbook(ByRef workbook As Excel.Workbook, fileType As String, folder As String, ByRef count As Integer)
        Dim sheet As Excel.Worksheet
        Dim lastIndex As Integer
        Dim index As Integer
        Dim prefix As String
        Try
            _currentText = ""
            prefix = ""
            ' The prefix is the workbook file name without extension, followed by the separator
            ' string.
            If GetHasFNname(Me).Checked Then
                prefix = IO.Path.GetFileNameWithoutExtension(workbook.FullName) & CStr(GetIndexedItem(5242))
            End If
            _currentText = prefix
            For Each sheet In workbook.Worksheets
                sheet.Activate()
                ' Shapes are read through Cast and ElementAtOrDefault, which count from 0, so
                ' index runs from 0 to Count - 1.
                lastIndex = sheet.Shapes.Count - 1
                For index = 0 To lastIndex
                    If Not sheet.ProtectContents Then
                        ' With the sheet-name option off, _currentText keeps only the workbook
                        ' prefix set above.
                        If GetHasSheetName(Me).Checked Then
                            _currentText = prefix & sheet.Name & StringResources.GetString(5242)
                        End If
                        If IsExportableShape(CType(sheet.Shapes.Cast(Of Object)().ElementAtOrDefault(index), Excel.Shape)) Then
                            Dim target As Excel.Range = Nothing
                            CopyShapeToFile(fileType, CType(sheet.Shapes.Cast(Of Object)().ElementAtOrDefault(index), Excel.Shape), folder, count + 1, target)
                            count += 1
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
            ' An error is reported here and not rethrown, so the caller still closes the workbook
            ' and goes on to the next file.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
