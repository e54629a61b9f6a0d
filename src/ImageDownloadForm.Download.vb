' Downloads the files whose URLs are in the first column of the selected Excel range, saving them
' to a chosen folder or inserting them as pictures in the column just right of the range. The
' click handler checks the folder and the selection, then sends a short request per URL to read
' its content type and pick an extension. For each accepted row it builds a MultiThreadDownFile
' and starts a thread for it, capped by NumericUpDown1. It polls every download's Finished flag to
' drive the progress bar. Afterwards it places pictures (insert mode), writes a log of failed and
' non-image URLs, and reports totals. The form's _isClosing flag, read after each
' Application.DoEvents, ends the work between rows or polls.
Imports System.Net
Imports System.Threading
Imports ExcelTools
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ImageDownloadForm
    Inherits Form

    ''' <summary>
    ''' The local variables keep their values from row to row unless they are reset. isValid,
    ''' isFullPath, extension and useNameColumn are reset at the top of each row. fileName is only
    ''' ever overwritten.
    ''' </summary>
    Private Sub DownloadButton_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim url As String
        Dim fileName As String
        Dim folder As String
        Dim rng As Excel.Range
        Dim sheet As Excel.Worksheet
        Dim useNameColumn As Boolean
        Dim rowCount As Integer
        Dim columnCount As Integer
        Dim downloads As List(Of MultiThreadDownFile)
        Dim download As MultiThreadDownFile
        Dim threads As List(Of Thread)
        Dim skippedCount As Integer
        Dim isFullPath As Boolean
        Dim onlyImages As Boolean
        Dim i As Integer
        Dim pendingCount As Integer
        Dim firstRow As Integer
        Dim nonImageCount As Integer
        Dim nonImageUrls As String
        Dim referer As String
        Dim cookie As String
        Dim headerName As String
        Dim headerText As String
        Dim extension As String
        Dim cell As Excel.Range
        Dim shapeNames As Dictionary(Of Integer, String)
        Dim filePaths As Dictionary(Of Integer, String)
        Dim logNote As String
        Dim shape As Excel.Shape
        Dim contentType As String
        Dim filePath As String
        Dim row As Integer
        Dim maxThreads As Integer
        Dim isValid As Boolean
        Dim rowIndex As Integer
        Dim invalidCount As Integer
        Dim insertIntoCells As Boolean
        Dim alreadyInserted As Boolean
        Dim response As HttpWebResponse

        Try
            ' An empty SourceFolder triggers one LoadSourceFolder attempt; if it is still empty,
            ' the form closes and a tip window is shown instead of downloading.
            If ExcelHelper.SourceFolder = "" Then
                ExcelTools.ExcelHelper.LoadSourceFolder()
                If ExcelHelper.SourceFolder = "" Then
                    Me.Close()
                    Dim tip As New ZCTIP()
                    tip.Show()
                    Exit Sub
                End If
            End If
            If ExcelHelper.SourceFolder = "" Then Exit Sub

            url = ""
            fileName = ""
            insertIntoCells = RadioButton2.Checked
            folder = ""
            ' Insert mode works in a folder built from an environment variable plus a fixed
            ' suffix. The folder and everything in it is deleted once the pictures are placed.
            ' Folder mode needs an existing directory typed by the user, gets a trailing separator
            ' if it lacks one, and saves it as a setting.
            If insertIntoCells Then
                folder = Environ(CStr(GetResourceString(21094))) & GetResourceString(126452)
                If Not IO.Directory.Exists(folder) Then
                    IO.Directory.CreateDirectory(folder)
                End If
            Else
                folder = Trim(UrlTextBox.Text)
                If Not IO.Directory.Exists(folder) Then
                    MsgBox(GetResourceString(126406), MsgBoxStyle.Information, GetResourceString(3290))
                    UrlTextBox.Focus()
                    Exit Sub
                End If
                If Strings.Right(folder, 1) <> GetResourceString(17706) Then
                    folder = folder & GetResourceString(17706)
                End If
                ExcelHelper.WriteSetting(GetResourceString(126366), folder)
            End If

            If ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub

            ' The selection must be the type whose name matches a resource string. It is then cut
            ' down to the sheet's used range, so a whole-column selection only covers rows that
            ' hold data. A selection wholly outside the used range gives Nothing and stops here.
            If TypeName(ExcelHelper.ExcelApp.Selection) <> GetResourceString(3388) Then
                MsgBox(GetResourceString(126472), MsgBoxStyle.Information, GetResourceString(3290))
                Exit Sub
            End If
            rng = CType(ExcelHelper.ExcelApp.Selection, Excel.Range)
            sheet = CType(ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)
            rng = ExcelHelper.ExcelApp.Intersect(rng, sheet.UsedRange)
            If rng Is Nothing Then
                MsgBox(GetResourceString(126472), MsgBoxStyle.Information, GetResourceString(3290))
                Exit Sub
            End If

            ' A second selected column means the names are read from it. The value is recomputed
            ' per row because a row with an empty name turns it off.
            useNameColumn = CBool(IIf(rng.Columns.Count > 1, True, False))
            maxThreads = CInt(NumericUpDown1.Value)
            rowCount = rng.Rows.Count
            columnCount = rng.Columns.Count
            ProgressBar1.Maximum = rowCount
            ProgressBar1.Visible = True
            ProgressBar1.Minimum = 0
            ProgressBar1.Value = 0
            SetControlsEnabled(True)
            ExcelHelper.ExcelApp.ScreenUpdating = True

            downloads = New List(Of MultiThreadDownFile)
            download = Nothing
            threads = New List(Of Thread)
            isValid = False
            skippedCount = 0
            isFullPath = False
            onlyImages = ChkOnlyPic.Checked
            ' Insert mode always accepts images only, whatever the checkbox says.
            If insertIntoCells Then onlyImages = True
            ' firstRow is used as the worksheet row of the range's first cell, and compared
            ' against cell.Row when matching shapes and building keys.
            firstRow = CInt(CallByName(rng.Cells(1), CStr(GetResourceString(12928)), CallType.Get))
            nonImageCount = 0
            nonImageUrls = ""
            invalidCount = 0
            referer = tReferer.Text
            cookie = tCookie.Text
            headerName = tCustomHeaderName.Text
            headerText = tCustomHeaderText.Text
            extension = ""
            cell = Nothing
            shapeNames = New Dictionary(Of Integer, String)
            filePaths = New Dictionary(Of Integer, String)

            ' Only shapes anchored in the column just right of the range, within its rows, are
            ' recorded, keyed by worksheet row. For a range B5:C14, rng.Column 2 plus columnCount
            ' 2 gives column 4 (D), rows 5 to 14. A later shape anchored in the same row replaces
            ' an earlier one.
            For Each shape In sheet.Shapes
                cell = shape.TopLeftCell
                If cell.Column = rng.Column + columnCount AndAlso cell.Row >= firstRow AndAlso cell.Row < firstRow + rowCount Then
                    shapeNames(cell.Row) = shape.Name
                End If
            Next

            TSlable.Visible = True
            If insertIntoCells Then
                TSlable.Text = GetResourceString(126510)
            End If

            For rowIndex = 1 To rowCount
                ' DoEvents keeps the form responsive and lets a close request set _isClosing,
                ' which stops the loop before the next row.
                Application.DoEvents()
                If _isClosing Then
                    ExcelHelper.ExcelApp.ScreenUpdating = True
                    Exit Sub
                End If
                isValid = False
                isFullPath = False
                extension = ""
                useNameColumn = CBool(IIf(columnCount > 1, True, False))
                url = Trim(CStr(CallByName(rng.Cells(rowIndex, 1), CStr(GetResourceString(38136)), CallType.Get)))
                ' A URL counts only if its first 7 or 8 lower-cased characters match one of two
                ' resource prefixes. Anything else, including an empty cell, is counted in
                ' invalidCount and skipped.
                If Mid(LCase(url), 1, 7) = GetResourceString(126550) Or Mid(LCase(url), 1, 8) = GetResourceString(126568) Then
                    isValid = True
                Else
                    invalidCount += 1
                End If

                If isValid Then
                    Try
                        ' The probe has a 5-second timeout and is used only to read the
                        ' content-type header. Four exact header values choose an extension, and
                        ' other matching values leave it empty. An exception here is swallowed, so
                        ' the row stays valid and is still queued for download.
                        Dim request As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
                        request.Timeout = 5000
                        request.UserAgent = GetResourceString(126588)
                        request.CookieContainer = New CookieContainer()
                        response = CType(request.GetResponse(), HttpWebResponse)
                        If LCase(response.Headers(CStr(GetResourceString(126646)))).StartsWith(CStr(GetResourceString(126674))) Then
                            contentType = response.Headers(CStr(GetResourceString(126646)))
                            If contentType = GetResourceString(126690) Then
                                extension = GetResourceString(37244)
                            ElseIf contentType = GetResourceString(126712) Then
                                extension = GetResourceString(19786)
                            ElseIf contentType = GetResourceString(126736) Then
                                extension = GetResourceString(37244)
                            ElseIf contentType = GetResourceString(126758) Then
                                extension = GetResourceString(37232)
                            End If
                        ElseIf onlyImages Then
                            isValid = False
                            nonImageCount += 1
                            nonImageUrls = nonImageUrls & url & GetResourceString(10494)
                        End If
                        response.Close()
                    Catch ex As Exception
                    End Try
                End If

                If isValid Then
                    ' Referer, cookie and custom header are copied only when non-empty. The header
                    ' text is copied only when a header name is given.
                    downloads.Add(New MultiThreadDownFile())
                    download = downloads(downloads.Count - 1)
                    download.Url = url
                    If referer <> "" Then download.图片所在网页的网址 = referer
                    If cookie <> "" Then download.Cookie = cookie
                    If headerName <> "" Then
                        download.CustomHeaderName = headerName
                        download.CustomHeaderText = headerText
                    End If

                    If useNameColumn Then
                        fileName = Trim(CStr(CallByName(rng.Cells(rowIndex, 2), CStr(GetResourceString(38136)), CallType.Get)))
                    End If
                    If fileName <> "" Then
                        ' A name of more than 3 characters is treated as a full path when its 2nd
                        ' and 3rd characters match one resource string and its upper-cased first
                        ' character appears in another. Such a name keeps its separators and is
                        ' used as the file location as it stands.
                        If Len(fileName) > 3 Then
                            If Mid(fileName, 2, 2) = GetResourceString(126786) Then
                                If InStr(CStr(GetResourceString(126794)), UCase(Mid(fileName, 1, 1)), CompareMethod.Binary) > 0 Then
                                    isFullPath = True
                                End If
                            End If
                        End If
                        ' Seven characters are stripped from every name. Plain names are also cut
                        ' to 255 characters and lose two more characters, including the path
                        ' separator, so they stay inside the target folder.
                        fileName = Replace(fileName, GetResourceString(4082), "")
                        fileName = Replace(fileName, GetResourceString(21716), "")
                        fileName = Replace(fileName, GetResourceString(21722), "")
                        fileName = Replace(fileName, GetResourceString(21728), "")
                        fileName = Replace(fileName, GetResourceString(16586), "")
                        fileName = Replace(fileName, GetResourceString(21734), "")
                        fileName = Replace(fileName, GetResourceString(12510), "")
                        If Not isFullPath Then
                            If Len(fileName) > 255 Then fileName = Mid(fileName, 1, 255)
                            fileName = Replace(fileName, GetResourceString(17706), "")
                            fileName = Replace(fileName, GetResourceString(12522), "")
                        End If
                    Else
                        useNameColumn = False
                    End If
                    If fileName = "" Then useNameColumn = False
                    If Not useNameColumn Then
                        ' Without a name, the file name is the URL text after its last
                        ' separator, leaving out a query string and trailing separators. If
                        ' there is none, InStrRev returns 0 and the whole text is used.
                        fileName = url.Split("?"c)(0).TrimEnd(CChar(GetResourceString(4082)))
                        fileName = Strings.Right(fileName, Len(fileName) - InStrRev(fileName, CStr(GetResourceString(4082))))
                    End If
                    ' The extension from the content type is appended only when the name does not
                    ' already contain the marker character.
                    If extension <> "" Then
                        If Not fileName.Contains(CStr(GetResourceString(29170))) Then
                            fileName = fileName & extension
                        End If
                    End If

                    If isFullPath Then
                        download.File = fileName
                        ' For a full path, the parent directory is created if missing; other names
                        ' go into the target folder.
                        If My.Computer.FileSystem.DirectoryExists(ExcelHelper.GetDirectoryPath(fileName)) = False Then
                            My.Computer.FileSystem.CreateDirectory(ExcelHelper.GetDirectoryPath(fileName))
                        End If
                    Else
                        download.File = folder & fileName
                    End If

                    ' Insert mode remembers the planned path under the worksheet row. With
                    ' firstRow 5, rowIndex 1 maps to row 5.
                    If insertIntoCells Then
                        filePaths(firstRow - 1 + rowIndex) = download.File
                    End If

                    ' Throttling waits until the count of unfinished downloads, including the one
                    ' just added, is at most maxThreads. With maxThreads 4, the wait ends when 4
                    ' remain pending, so up to 4 threads run at once. Progress counts skipped rows
                    ' plus finished downloads.
                    Do
                        pendingCount = 0
                        For i = 0 To downloads.Count - 1
                            If downloads(i).Finished = False Then pendingCount += 1
                        Next
                        Application.DoEvents()
                        ' ProgressBar1.Value is set only while it stays within Maximum (rowCount),
                        ' since a larger value would throw. For example, 3 skipped rows and 4
                        ' queued downloads with 1 still pending gives 3 + 3 = 6.
                        If skippedCount + (downloads.Count - pendingCount) <= rowCount Then
                            ProgressBar1.Value = skippedCount + (downloads.Count - pendingCount)
                        End If
                        If pendingCount <= maxThreads Then Exit Do
                        If _isClosing Then Exit Sub
                    Loop

                    ' Each download gets its own thread bound to that instance's Down method.
                    ' Completion is seen only through its Finished flag.
                    threads.Add(New Thread(AddressOf download.Down))
                    threads(threads.Count - 1).Start()
                End If

                If Not isValid Then
                    skippedCount += 1
                    Application.DoEvents()
                    ProgressBar1.Value += 1
                End If
            Next

            ' Waits for every queued download to finish before pictures are inserted or totals are
            ' counted. A close request leaves here without restoring screen updating.
            Do
                pendingCount = 0
                For i = 0 To downloads.Count - 1
                    If downloads(i).Finished = False Then pendingCount += 1
                Next
                If pendingCount = 0 Then Exit Do
                If _isClosing Then Exit Sub
                Application.DoEvents()
                If skippedCount + (downloads.Count - pendingCount) <= rowCount Then
                    ProgressBar1.Value = skippedCount + (downloads.Count - pendingCount)
                End If
            Loop

            If insertIntoCells Then
                ProgressBar1.Value = 0
                TSlable.Text = GetResourceString(126850)
                alreadyInserted = False
                filePath = ""
                ' Rows are walked again in range order, and each is looked up by worksheet row in
                ' the two dictionaries. A row already holding a shape whose name equals the
                ' downloaded file's name is skipped, so running twice does not stack pictures. A
                ' merged target cell is widened to its merge area, and rows whose file was never
                ' written are left empty.
                For row = 1 To rowCount
                    Application.DoEvents()
                    If _isClosing Then
                        ExcelHelper.ExcelApp.ScreenUpdating = True
                        Exit Sub
                    End If
                    ProgressBar1.Value += 1
                    alreadyInserted = False
                    If filePaths.Keys.Contains(firstRow - 1 + row) Then
                        filePath = filePaths(firstRow - 1 + row)
                        If shapeNames.Keys.Contains(firstRow - 1 + row) Then
                            If shapeNames(firstRow - 1 + row) = IO.Path.GetFileName(filePath) Then
                                alreadyInserted = True
                            End If
                        End If
                        If Not alreadyInserted Then
                            cell = CType(rng.Cells(row, columnCount + 1), Excel.Range)
                            If CBool(cell.MergeCells) Then cell = cell.MergeArea
                            If IO.File.Exists(filePath) Then
                                InsertPicture(cell, filePath)
                            End If
                        End If
                    End If
                Next
            End If

            ExcelHelper.ExcelApp.ScreenUpdating = True
            SetControlsEnabled(False)

            ' pendingCount is reused here to count downloads that report an ErrUri. Their URIs,
            ' then any non-image URLs, build the log text.
            pendingCount = 0
            url = GetResourceString(126892)
            For i = 0 To downloads.Count - 1
                If downloads(i).ErrUri <> "" Then
                    pendingCount += 1
                    url = url & downloads(i).ErrUri & GetResourceString(10494)
                End If
            Next

            logNote = ""
            If pendingCount > 0 Or nonImageCount > 0 Then
                If nonImageCount > 0 Then
                    url = url & GetResourceString(35016)
                    url = url & GetResourceString(126920)
                    url = url & nonImageUrls
                End If
                ' The log is written into the target folder only when something failed or was
                ' rejected. logNote adds a remark about it to the summary.
                IO.File.WriteAllText(folder & GetResourceString(126948), url)
                logNote = GetResourceString(126972)
            End If

            TSlable.Visible = False

            If insertIntoCells Then
                ' In insert mode a method named by a resource string is called on the cell below
                ' the last row's picture column. The temporary folder is then removed with all its
                ' files.
                CallByName(rng.Cells(rowCount, columnCount + 1), CStr(GetResourceString(64204)), CallType.Method)
                MsgBox(GetResourceString(127168), MsgBoxStyle.Information, GetResourceString(3290))
                FileIO.FileSystem.DeleteDirectory(folder, FileIO.DeleteDirectoryOption.DeleteAllContents)
            Else
                ' The summary reports total rows, invalid URLs, non-image URLs when any, successes
                ' (downloads.Count minus failures) and failures. The process named by a resource
                ' string is started with the folder as argument only if at least one download
                ' succeeded.
                MsgBox(GetResourceString(127046) & rowCount & GetResourceString(127058) & invalidCount & GetResourceString(127068) &
                       IIf(nonImageCount > 0, GetResourceString(127082) & nonImageCount & GetResourceString(127090), "") &
                       GetResourceString(127108) & (downloads.Count - pendingCount) & GetResourceString(127124) & pendingCount &
                       GetResourceString(92234) & logNote, MsgBoxStyle.Information, GetResourceString(3290))
                If downloads.Count - pendingCount >= 1 Then
                    Process.Start(CStr(GetResourceString(127140)), folder)
                End If
            End If

            ' The form closes only after at least one success. Otherwise it stays open so the
            ' settings can be changed and run again.
            If downloads.Count - pendingCount >= 1 Then
                Me.Close()
            End If
            downloads.Clear()
            downloads = Nothing
        Catch ex As Exception
            ' Any exception in the whole handler ends here: Excel's state and the form's controls
            ' are given back and the error is shown.
            ExcelHelper.RestoreExcelState()
            SetControlsEnabled(False)
            ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
