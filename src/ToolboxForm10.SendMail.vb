' Sends one mail per data row of the active Excel worksheet, using that row's cells as the
' contents of the message. The header row, or the header row plus the row above it, is read to
' find the name, mail, CC and BCC columns, and the user must confirm twice. Each visible data row
' then gets a subject, a body and an address list, which are passed to ExcelHelper.SendMail with a
' pause between sends. Progress is written to a log that can be saved to the desktop. One stored
' setting is cleared for the run and written back on each way out of the method.
Imports ExcelTools
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Text

Partial Public Class ToolboxForm10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole flow as an event handler. Each check that fails shows a message and exits
    ''' before any mail is sent, so nothing is sent until both confirmations are answered Yes.
    ''' </summary>
    Private Sub ProcessActiveSheet(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim sht As Excel.Worksheet
        Dim inputValue As Object
        Dim period As String
        Dim headerRow As Integer, lastRow As Integer, lastCol As Integer, nameCol As Integer, mailCol As Integer, ccCol As Integer, bccCol As Integer
        Dim cellText As String, prefix As String
        Dim headers As List(Of String), titles As List(Of String)
        Dim cell As Excel.Range, upperCell As Excel.Range
        Dim data As Object(,)
        Dim hasMail As Boolean, optionChecked As Boolean
        Dim hiddenRows As List(Of Integer), hiddenCols As List(Of Integer)
        Dim savedValue As String, log As String
        Dim sentCount As Integer, okCount As Integer
        Dim value As Object
        Dim col As Integer, col2 As Integer, i As Integer, rowIndex As Integer, scanRow As Integer, hiddenRow As Integer, hiddenCol As Integer, row As Integer, dataCol As Integer
        Dim recipientName As String, subject As String, mailTo As String, cc As String, bcc As String, body As String
        Dim waitSeconds As Integer
        Dim logFile As String

        Try

            ' Stops early when Excel has no open workbook, so ActiveSheet below always has a
            ' workbook behind it.
            If GetWorkbookCount(ExcelTools.ExcelHelper.ExcelApp.Workbooks) = 0 Then
                MsgBox(ResourceLoader.StringResources.GetString(10068), MsgBoxStyle.Information, GetResourceString(3290))
                Exit Sub
            End If

            sht = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet

            If InputTextBox2.Text = "" Then
                MsgBox(GetResourceString(10092), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If

            ' InputTextBox2 must hold a range address; its cell value becomes the period text used
            ' in every subject and body.
            If Not IsValidRange(InputTextBox2.Text) Then
                MsgBox(ResourceLoader.StringResources.GetString(10126), MsgBoxStyle.Information, GetResourceString(3290))
                Exit Sub
            End If

            inputValue = sht.Range(InputTextBox2.Text).Value
            period = ""
            ' A date is turned into year, resource text, month, resource text, with no zero
            ' padding, so month 3 gives "3" and not "03". Any other value is used as its plain
            ' string form.
            If IsDate(inputValue) Then
                period = Year(CDate(inputValue)).ToString & ResourceLoader.StringResources.GetString(10194) & Month(CDate(inputValue)).ToString & ResourceLoader.StringResources.GetString(10200)
            Else
                period = CStr(inputValue)
            End If

            Dim firstHeaderRow As Integer = CInt(FirstNumericUpDown2.Value)
            headerRow = CInt(SecondNumericUpDown2.Value)
            lastRow = ExcelTools.ExcelHelper.GetLastRow(sht, 0)
            lastCol = ExcelTools.ExcelHelper.GetLastColumn(sht)
            nameCol = 0
            mailCol = 0
            ccCol = 0
            bccCol = 0
            cellText = ""
            prefix = ""
            headers = New List(Of String)
            titles = New List(Of String)
            cell = Nothing
            upperCell = Nothing

            ' When both header spinners hold the same number, the headers come from that single
            ' row. Otherwise they are built from headerRow and the row directly above it;
            ' firstHeaderRow itself is only compared, never read as a row.
            If firstHeaderRow = headerRow Then
                For col = 1 To lastCol
                    ' The cell property is read by a name taken from resources through CallByName.
                    ' titles keeps the text after one removal and is later used as the field
                    ' label; headers gets a second removal and is used only for matching column
                    ' roles.
                    cellText = Trim(CStr(CallByName(sht.Cells(headerRow, col), CStr(GetResourceString(10206)), CallType.Get)))
                    If cellText Is Nothing Then
                        cellText = ""
                    End If
                    If cellText <> "" Then
                        cellText = Replace(cellText, CStr(GetResourceString(10220)), "")
                    End If
                    titles.Add(cellText)
                    If cellText <> "" Then
                        cellText = Replace(cellText, ResourceLoader.StringResources.GetString(10232), "")
                    End If
                    headers.Add(cellText)
                Next
            Else
                For col2 = 1 To lastCol
                    cellText = ""
                    prefix = ""
                    cell = sht.Cells(headerRow, col2)
                    ' For an unmerged header cell, the text of an unmerged cell above is joined
                    ' directly in front of it. A merged cell above only supplies prefix, which
                    ' goes into titles and not into headers.
                    If cell.MergeCells = False Then
                        upperCell = sht.Cells(headerRow - 1, col2)
                        If upperCell.MergeCells = False Then
                            If upperCell.Value IsNot Nothing Then
                                cellText = Trim(CStr(upperCell.Value))
                            End If
                        Else
                            prefix = Trim(CStr(CallByName(upperCell.MergeArea.Cells(1), CStr(GetResourceString(10206)), CallType.Get)))
                            If prefix <> "" Then
                                prefix = Replace(prefix, CStr(GetResourceString(10220)), "") & ResourceLoader.StringResources.GetString(5242)
                            End If
                        End If
                        If cell.Value IsNot Nothing Then
                            cellText = cellText & Trim(CStr(cell.Value))
                        End If
                    Else
                        ' A merged header cell takes its text from the first cell of its merge
                        ' area, so every column under a merged header gets the same header text.
                        cell = cell.MergeArea.Cells(1)
                        cellText = Trim(CStr(cell.Value))
                        If cellText Is Nothing Then
                            cellText = ""
                        End If
                    End If
                    If cellText <> "" Then
                        cellText = Replace(cellText, ResourceLoader.StringResources.GetString(10220), "")
                    End If
                    ' titles and headers both receive exactly one entry per column, even an empty
                    ' one, so index col-1 in either list always maps to sheet column col.
                    If cellText = "" Then
                        titles.Add("")
                    Else
                        titles.Add(prefix & cellText)
                    End If
                    If cellText <> "" Then
                        cellText = Replace(cellText, CStr(GetResourceString(10226)), "")
                    End If
                    If cellText <> "" Then
                        cellText = Replace(cellText, ResourceLoader.StringResources.GetString(10232), "")
                    End If
                    headers.Add(cellText)
                Next
            End If

            ' Column roles are found by comparing each header with fixed resource strings. If
            ' several columns match one role, the loop keeps overwriting, so the rightmost match
            ' wins. A value of 0 means the role was not found.
            For i = 1 To headers.Count
                cellText = headers(i - 1)
                Select Case cellText
                    Case ResourceLoader.StringResources.GetString(7826)
                        nameCol = i
                    Case CStr(GetResourceString(10248)), ResourceLoader.StringResources.GetString(8112), ResourceLoader.StringResources.GetString(10238)
                        mailCol = i
                    Case ResourceLoader.StringResources.GetString(10256), ResourceLoader.StringResources.GetString(8134)
                        ccCol = i
                    Case ResourceLoader.StringResources.GetString(8154), ResourceLoader.StringResources.GetString(10264)
                        bccCol = i
                End Select
            Next

            ' Name and mail columns are required; CC and BCC are optional and stay 0 when missing.
            If nameCol = 0 Then
                MsgBox(ResourceLoader.StringResources.GetString(10272), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If

            If mailCol = 0 Then
                MsgBox(GetResourceString(10346), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If

            ' Builds the list of detected column letters for the confirmation prompt. CC and BCC
            ' lines are added only when those columns were found, and each line ends with the
            ' separator from resource 10494.
            cellText = String.Format(CStr(GetResourceString(10452)), ExcelTools.ExcelHelper.ColumnNumberToLetters(nameCol), ExcelTools.ExcelHelper.ColumnNumberToLetters(mailCol)) & CStr(GetResourceString(10494))
            If ccCol > 0 Then
                cellText = cellText & String.Format(CStr(GetResourceString(10502)), ExcelTools.ExcelHelper.ColumnNumberToLetters(ccCol)) & ResourceLoader.StringResources.GetString(10494)
            End If
            If bccCol > 0 Then
                cellText = cellText & String.Format(CStr(GetResourceString(10526)), ExcelTools.ExcelHelper.ColumnNumberToLetters(bccCol)) & ResourceLoader.StringResources.GetString(10494)
            End If

            If MsgBox(ResourceLoader.StringResources.GetString(10550) & cellText & ResourceLoader.StringResources.GetString(10586), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, ResourceLoader.StringResources.GetString(3290)) <> MsgBoxResult.Yes Then
                Exit Sub
            End If

            ' Reads the whole block from A1 in one call. The returned array is 1-based in both
            ' dimensions, so data(r, c) matches sheet row r and column c directly.
            data = sht.Range(sht.Cells(1, 1), sht.Cells(lastRow, lastCol)).Value

            ' Trims trailing rows from the bottom upward. A row is dropped only when its mail cell
            ' is empty and its name is empty or one of four resource strings. The first row with a
            ' mail value or any other name stops the trim.
            For rowIndex = lastRow To headerRow + 1 Step -1
                If CStr(data(rowIndex, mailCol)) <> "" Then
                    Exit For
                End If
                cellText = CStr(data(rowIndex, nameCol))
                If Len(cellText) > 0 Then
                    cellText = Replace(cellText, ResourceLoader.StringResources.GetString(10226), "")
                End If
                Select Case cellText
                    Case "", ResourceLoader.StringResources.GetString(9198), CStr(GetResourceString(10600)), ResourceLoader.StringResources.GetString(10608), ResourceLoader.StringResources.GetString(10616)
                        lastRow = lastRow - 1
                    Case Else
                        Exit For
                End Select
            Next

            ' If trimming reached the header row, no data rows remain.
            If lastRow = headerRow Then
                MsgBox(ResourceLoader.StringResources.GetString(10624), MsgBoxStyle.Information, GetResourceString(3290))
                Exit Sub
            End If

            ' Requires at least one data row whose mail cell contains the marker string from
            ' resource 10676. Otherwise the column is reported as unusable and nothing is sent.
            hasMail = False
            For scanRow = lastRow To headerRow + 1 Step -1
                cellText = CStr(data(scanRow, mailCol))
                If cellText Is Nothing Then
                    cellText = ""
                End If
                If cellText.Contains(ResourceLoader.StringResources.GetString(10676)) Then
                    hasMail = True
                    Exit For
                End If
            Next

            If Not hasMail Then
                MsgBox(ResourceLoader.StringResources.GetString(10682) & ExcelTools.ExcelHelper.ColumnNumberToLetters(mailCol) & CStr(GetResourceString(10692)), MsgBoxStyle.Critical, GetResourceString(3290))
                Exit Sub
            End If

            optionChecked = OptionCheckBox.Checked
            hiddenRows = New List(Of Integer)
            hiddenCols = New List(Of Integer)

            ' With the checkbox ticked, rows and columns whose resource-named Boolean property
            ' reads True are collected. Those rows are skipped in the send loop, and those columns
            ' are left out of each body.
            If HlycCheckBox2.Checked Then
                For hiddenRow = headerRow + 1 To lastRow
                    If CBool(CallByName(sht.Rows(hiddenRow), CStr(GetResourceString(10732)), CallType.Get)) Then
                        hiddenRows.Add(hiddenRow)
                    End If
                Next
                For hiddenCol = 1 To lastCol
                    If CBool(CallByName(sht.Columns(hiddenCol), CStr(GetResourceString(10732)), CallType.Get)) Then
                        hiddenCols.Add(hiddenCol)
                    End If
                Next
            End If

            ' The count shown is the number of rows left after excluding the collected ones. For
            ' example, header row 2, last row 10 and one collected row show 8 - 1 = 7.
            If MsgBox(CStr(GetResourceString(10748)) & (lastRow - headerRow - hiddenRows.Count) & ResourceLoader.StringResources.GetString(10766), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, ResourceLoader.StringResources.GetString(3290)) = MsgBoxResult.No Then
                Exit Sub
            End If

            ' A non-empty value is written back after the run, and also when the run is left
            ' early through closing, a setup failure or an exception.
            savedValue = CStr(ExcelTools.ExcelHelper.ReadSetting(GetResourceString(10788)))
            If savedValue <> "" Then
                ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(10788), "")
            End If

            log = ""
            sentCount = 0
            okCount = 0
            value = Nothing
            StatusLabel.Text = ""
            StatusLabel.ForeColor = Color.Red
            ' Called with True before the loop. It is called with False on the normal finish,
            ' after a failed send and in the exception handler.
            SetProtectValue(True)
            ProgressBar1.Minimum = 0
            ' The maximum is the number of data rows, including skipped ones; for example, rows 3
            ' to 10 after header row 2 give 8.
            ProgressBar1.Maximum = lastRow - headerRow

            For row = headerRow + 1 To lastRow
                If Not hiddenRows.Contains(row) Then
                    ' Invokes a resource-named method on the row, and DoEvents then lets the form
                    ' handle events. A close request seen through _isClosing stops the run after
                    ' restoring the Excel flags and the saved setting.
                    CallByName(sht.Rows(row), CStr(GetResourceString(10800)), CallType.Method)
                    Application.DoEvents()

                    If _isClosing Then
                        ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                        ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                        ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                        If savedValue <> "" Then ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(10788), savedValue)
                        Exit Sub
                    End If

                    ' The name cell is normalized with False and the address cells with True. A
                    ' mail value that normalizes to Nothing becomes "" so the checks below work.
                    recipientName = CStr(ExcelTools.ExcelHelper.NormalizeValue(data(row, nameCol), False))
                    subject = recipientName & ResourceLoader.StringResources.GetString(10816) & period & CStr(GetResourceString(10830))
                    mailTo = CStr(ExcelTools.ExcelHelper.NormalizeValue(data(row, mailCol), True))
                    If mailTo Is Nothing Then
                        mailTo = ""
                    End If
                    cc = ""
                    If ccCol > 0 Then
                        cc = CStr(ExcelTools.ExcelHelper.NormalizeValue(data(row, ccCol), True))
                    End If
                    bcc = ""
                    If bccCol > 0 Then
                        bcc = CStr(ExcelTools.ExcelHelper.NormalizeValue(data(row, bccCol), True))
                    End If

                    ' A row is sent only when its address contains the marker string; any other
                    ' row goes to the Else branch and is only logged.
                    If mailTo <> "" AndAlso mailTo.Contains(ResourceLoader.StringResources.GetString(10676)) Then
                        ' The opening of the body depends on OptionCheckBox, read once before the
                        ' loop. The name is inserted once in normalized form and once as the
                        ' trimmed raw cell.
                        body = ResourceLoader.StringResources.GetString(10928) & IIf(optionChecked, GetResourceString(11050), ResourceLoader.StringResources.GetString(11056)) & GetResourceString(11062) & IIf(optionChecked, ResourceLoader.StringResources.GetString(11074), "") & ResourceLoader.StringResources.GetString(11120) & recipientName & ResourceLoader.StringResources.GetString(11160) & GetResourceString(11172) & period & ResourceLoader.StringResources.GetString(11204) & GetResourceString(10494)
                        body = body & ResourceLoader.StringResources.GetString(11244) & IIf(optionChecked, GetResourceString(11256), "") & ResourceLoader.StringResources.GetString(11294) & Trim(CStr(data(row, nameCol))) & GetResourceString(11386) & ResourceLoader.StringResources.GetString(10494)

                        ' Adds one labelled line per column that is not hidden and not used as
                        ' name, mail, CC or BCC. ccCol and bccCol are 0 when absent, and column 0
                        ' never occurs in the loop.
                        For dataCol = 1 To titles.Count
                            If Not hiddenCols.Contains(dataCol) AndAlso Not (dataCol = nameCol OrElse dataCol = mailCol OrElse dataCol = ccCol OrElse dataCol = bccCol) Then
                                cellText = Trim(CStr(ExcelTools.ExcelHelper.NormalizeValue(titles(dataCol - 1), False)))
                                value = data(row, dataCol)
                                ' A numeric value whose TypeName equals resource 11418 is kept as
                                ' its plain string. Other numbers are formatted with the pattern
                                ' from resource 11434 and followed by the suffix from resource
                                ' 11454.
                                If IsNumeric(value) Then
                                    If TypeName(value) = ResourceLoader.StringResources.GetString(11418) Then
                                        value = CStr(value)
                                    Else
                                        value = Format(value, CStr(GetResourceString(11434))) & ResourceLoader.StringResources.GetString(11454)
                                    End If
                                Else
                                    value = CStr(value)
                                End If
                                ' A field is left out only when its label is empty and its value
                                ' is empty or equals resource 11460. A labelled field with an
                                ' empty value is still written.
                                If Not (cellText = "" AndAlso (value = ResourceLoader.StringResources.GetString(11460) OrElse value = "")) Then
                                    body = body & ResourceLoader.StringResources.GetString(11474) & cellText & ResourceLoader.StringResources.GetString(11502) & value & ResourceLoader.StringResources.GetString(11564) & ResourceLoader.StringResources.GetString(10494)
                                End If
                            End If
                        Next

                        body = body & CStr(GetResourceString(11590))
                        body = body & CStr(GetResourceString(11614))

                        ' The text returned by SendMail decides what happens next. After one
                        ' substring is removed, a result whose first 10 characters equal resource
                        ' 11658 is treated as a failure. Any other result counts as sent, and as
                        ' OK when it starts with resource 11682.
                        cellText = ExcelTools.ExcelHelper.SendMail(subject, body, mailTo, cc, bcc, "")
                        If cellText <> "" Then
                            cellText = Replace(cellText, ResourceLoader.StringResources.GetString(11636), "")
                        End If

                        If Strings.Left(cellText, 10) <> CStr(GetResourceString(11658)) Then
                            sentCount = sentCount + 1
                            If cellText.StartsWith(ResourceLoader.StringResources.GetString(11682)) Then
                                okCount = okCount + 1
                            End If
                        Else
                            ' On failure the run stops at this row: the form is unlocked, the
                            ' setting is restored and the MailSetup dialog opens. The log built so
                            ' far is not offered for saving.
                            SetProtectValue(False)
                            MsgBox(cellText, MsgBoxStyle.Critical, ResourceLoader.StringResources.GetString(3290))
                            If savedValue <> "" Then ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(10788), savedValue)
                            Dim setupForm As New MailSetup()
                            setupForm.Text = GetResourceString(7232)
                            setupForm.ShowDialog()
                            Exit Sub
                        End If

                        ' Each sent row adds a line with its row number, name and the cleaned
                        ' SendMail result.
                        log = log & String.Format(CStr(GetResourceString(11700)), row, recipientName) & cellText & ResourceLoader.StringResources.GetString(10494)

                        ' The pause is read from settings on every row. Val returns 0 for empty or
                        ' non-numeric text, and anything 0 or below falls back to 3 seconds.
                        waitSeconds = CInt(Val(ExcelTools.ExcelHelper.ReadSetting(CStr(GetResourceString(11734)))))
                        If waitSeconds <= 0 Then
                            waitSeconds = 3
                        End If

                        StatusLabel.Text = ResourceLoader.StringResources.GetString(11754) & waitSeconds & CStr(GetResourceString(11762))
                        StatusLabel.Font = New Font(StatusLabel.Font.Name, StatusLabel.Font.Size, FontStyle.Bold)
                        Application.DoEvents()

                        If row < lastRow Then
                            ' Excel's Wait takes an OLE Automation date, so seconds are divided by
                            ' 86400 to make a fraction of a day; 3 seconds adds about 0.0000347.
                            ' No pause follows the last row number.
                            ExcelTools.ExcelHelper.ExcelApp.Wait(DateTime.FromOADate(DateTime.Now.ToOADate + waitSeconds / 24 / 60 / 60))
                        End If
                    Else
                        ' Skipped rows are logged with the row number, the name or a placeholder,
                        ' and the address only when it is not empty.
                        log = log & ResourceLoader.StringResources.GetString(10836) & row & CStr(GetResourceString(10842)) & IIf(recipientName <> "", CStr(GetResourceString(10850)) & recipientName, GetResourceString(10860)) & ResourceLoader.StringResources.GetString(10872) & IIf(mailTo <> "", ResourceLoader.StringResources.GetString(10878) & mailTo & CStr(GetResourceString(10872)), "") & GetResourceString(10894) & GetResourceString(10494)
                    End If
                End If
            Next

            StatusLabel.Text = ""
            SetProtectValue(False)
            Me.Activate()

            ' The summary shows sentCount and okCount, and a Yes answer saves the log.
            If MsgBox(String.Format(CStr(GetResourceString(11790)), sentCount, okCount) & CStr(GetResourceString(11842)), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, GetResourceString(3290)) = MsgBoxResult.Yes Then
                ' Any existing file at the log path is deleted and errors are ignored. If the file
                ' still exists, ReformatText is applied repeatedly until the path is unused.
                logFile = Path.Combine(CStr(Environment.GetFolderPath(Environment.SpecialFolder.Desktop)), CStr(GetResourceString(11876)))
                Try
                    Kill(logFile)
                Catch ex As Exception
                End Try
                Do While File.Exists(logFile)
                    logFile = ExcelTools.ExcelHelper.ReformatText(logFile, False)
                Loop
                ' The log is written in the encoding named by resource 11902. It is then opened
                ' through Shell with the command from resource 11918, without waiting for that
                ' program.
                File.WriteAllText(logFile, log, Encoding.GetEncoding(CStr(GetResourceString(11902))))
                Shell(CStr(GetResourceString(11918)) & logFile, AppWinStyle.NormalFocus, False, -1)
            End If

            ' A non-empty saved value is written back after a normal run. Nothing compares equal
            ' to "" in VB, so an exception thrown before savedValue is read restores nothing.
            If savedValue <> "" Then
                ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(10788), savedValue)
            End If

        Catch ex As Exception
            ' Any exception ends the run, clears the status, reports the error through MsgErr,
            ' unlocks the form and restores the saved setting.
            StatusLabel.Text = ""
            ExcelTools.ExcelHelper.MsgErr()
            SetProtectValue(False)
            If savedValue <> "" Then ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(10788), savedValue)
        End Try

    End Sub

End Class
