' Exports details of a set of image files into a new Excel worksheet, one row per file, when
' Button4 is clicked. The file list is gathered first, and the code after that call reads it from
' ExcelTools.ExcelHelper.State. Elements 1 through UBound of State are paths, and element 0 is
' never read. For each path the handler writes directory, name, extension, file times, pixel size
' and resolution. It also writes GPS latitude and longitude, camera make and model, and the
' capture date taken from the image's EXIF property items. Excel screen updating is switched off
' for the export and switched back on at each exit point.
Imports System.Drawing.Imaging
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ToolboxForm9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs as one pass: gather the paths, validate State, build and format the header row, fill
    ''' the data rows, then finish the sheet layout. Any exception lands in the Catch block, which
    ''' restores Excel and the form before reporting.
    ''' </summary>
    Private Sub ExportImageInfoToExcel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            同时支持按文件夹或所选文件获取所有图片全名函数(RadioFold.Checked, Czml.Checked, True, "", LookupString(37454), LookupString(37476))
            ' State can hold a scalar instead of an array. When its type name matches this
            ' resource string and its value is False, the form closes without exporting.
            If TypeName(ExcelTools.ExcelHelper.State) = CStr(LookupString(34912)) Then
                If ExcelTools.ExcelHelper.State = False Then
                    Me.Close()
                    Exit Sub
                End If
            End If
            ' Because element 0 is skipped, UBound = 0 means no files. The notice appears only
            ' when the files option is not selected, but the form closes either way.
            If ExcelTools.ExcelHelper.State Is Nothing OrElse UBound(ExcelTools.ExcelHelper.State) = 0 Then
                If Not Radiofiles.Checked Then
                    MsgBox(LookupString(34930), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                End If
                Me.Close()
                Exit Sub
            End If
            ' ActiveWorkbook is used on the next line, so an empty Excel instance first gets a
            ' workbook.
            If GetWorkbookCount(ExcelTools.ExcelHelper.ExcelApp.Workbooks) = 0 Then
                ExcelTools.ExcelHelper.ExcelApp.Workbooks.Add()
            End If

            Dim ws As Excel.Worksheet = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.Worksheets.Add()
            Dim row As Integer = 0
            Dim filePath As String = ""
            Dim info As IO.FileInfo = Nothing
            Dim img As Image = Nothing
            ' The reference letters start from the same resource strings that the hemisphere tests
            ' compare against. They are not reset per image, so a file without a reference tag
            ' reuses the previous file's letter.
            Dim latRef As String = ResourceLoader.StringResources.GetString(37534)
            Dim lonRef As String = ResourceLoader.StringResources.GetString(37540)
            Dim degrees As Double = 0
            Dim minutes As Double = 0
            Dim seconds As Double = 0

            ToggleProgressView(True)
            ProgressBar1.Value = 0
            ' The loop adds 1 per file, so the bar reaches Maximum exactly on the last file. For
            ' example, State with UBound 5 gives five steps from 0 to 5.
            ProgressBar1.Maximum = UBound(ExcelTools.ExcelHelper.State)
            ' Screen updating is turned back on after the loop, in the cancel branch and on an error.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False

            ' The header row is written with late-bound property sets. The property name and each
            ' caption come from string resources, across 15 columns that match the data columns
            ' filled in the loop.
            CallByName(ws.Cells(1, 1), ResourceLoader.StringResources.GetString(10206), CallType.Let, ResourceLoader.StringResources.GetString(37546))
            CallByName(ws.Cells(1, 2), ResourceLoader.StringResources.GetString(10206), CallType.Let, LookupString(37556))
            CallByName(ws.Cells(1, 3), LookupString(10206), CallType.Let, ResourceLoader.StringResources.GetString(37566))
            CallByName(ws.Cells(1, 4), LookupString(10206), CallType.Let, LookupString(37576))
            CallByName(ws.Cells(1, 5), ResourceLoader.StringResources.GetString(10206), CallType.Let, ResourceLoader.StringResources.GetString(37592))
            CallByName(ws.Cells(1, 6), LookupString(10206), CallType.Let, ResourceLoader.StringResources.GetString(37608))
            CallByName(ws.Cells(1, 7), LookupString(10206), CallType.Let, ResourceLoader.StringResources.GetString(37616))
            CallByName(ws.Cells(1, 8), LookupString(10206), CallType.Let, ResourceLoader.StringResources.GetString(37630))
            CallByName(ws.Cells(1, 9), ResourceLoader.StringResources.GetString(10206), CallType.Let, ResourceLoader.StringResources.GetString(37644))
            CallByName(ws.Cells(1, 10), ResourceLoader.StringResources.GetString(10206), CallType.Let, ResourceLoader.StringResources.GetString(37656))
            CallByName(ws.Cells(1, 11), LookupString(10206), CallType.Let, ResourceLoader.StringResources.GetString(37668))
            CallByName(ws.Cells(1, 12), LookupString(10206), CallType.Let, LookupString(37680))
            CallByName(ws.Cells(1, 13), ResourceLoader.StringResources.GetString(10206), CallType.Let, ResourceLoader.StringResources.GetString(37688))
            CallByName(ws.Cells(1, 14), LookupString(10206), CallType.Let, LookupString(37696))
            CallByName(ws.Cells(1, 15), ResourceLoader.StringResources.GetString(10206), CallType.Let, LookupString(37710))

            ' Columns 9 to 11 receive one value for this resource-named property, and columns 12
            ' and 13 receive a different one.
            CallByName(ws.Columns(9), ResourceLoader.StringResources.GetString(37722), CallType.Let, LookupString(37760))
            CallByName(ws.Columns(10), ResourceLoader.StringResources.GetString(37722), CallType.Let, LookupString(37760))
            CallByName(ws.Columns(11), ResourceLoader.StringResources.GetString(37722), CallType.Let, ResourceLoader.StringResources.GetString(37760))
            CallByName(ws.Columns(12), LookupString(37722), CallType.Let, LookupString(10676))
            CallByName(ws.Columns(13), LookupString(37722), CallType.Let, ResourceLoader.StringResources.GetString(10676))

            ' Some columns are addressed by index and others by resource-provided range strings,
            ' each given a numeric value for the same property.
            CallByName(ws.Columns(1), LookupString(9766), CallType.Let, 19)
            CallByName(ws.Columns(2), LookupString(9766), CallType.Let, 12)
            CallByName(ws.Columns(3), ResourceLoader.StringResources.GetString(9766), CallType.Let, 6)
            CallByName(ws.Columns(ResourceLoader.StringResources.GetString(37830)), LookupString(9766), CallType.Let, 8.38)
            CallByName(ws.Columns(6), ResourceLoader.StringResources.GetString(9766), CallType.Let, 11.25)
            CallByName(ws.Columns(ResourceLoader.StringResources.GetString(37840)), ResourceLoader.StringResources.GetString(9766), CallType.Let, 7)
            CallByName(ws.Columns(ResourceLoader.StringResources.GetString(37850)), ResourceLoader.StringResources.GetString(9766), CallType.Let, 25.75)
            CallByName(ws.Columns(ResourceLoader.StringResources.GetString(37860)), ResourceLoader.StringResources.GetString(9766), CallType.Let, 18)
            CallByName(ws.Columns(ResourceLoader.StringResources.GetString(37870)), ResourceLoader.StringResources.GetString(9766), CallType.Let, 11)
            CallByName(ws.Columns(LookupString(37880)), ResourceLoader.StringResources.GetString(9834), CallType.Let, Excel.Constants.xlCenter)
            ws.Rows.RowHeight = 20

            ' Starts at 1 to skip element 0. Row is i + 1, so file 1 lands on row 2 under the
            ' header, and the last file on row UBound + 1.
            For i As Integer = 1 To UBound(ExcelTools.ExcelHelper.State)
                filePath = CStr(ExcelTools.ExcelHelper.State(i))
                ProgressBar1.Value += 1
                ' DoEvents lets a cancel action on the form run and set ISClose. Cancelling
                ' restores Excel's settings and leaves the rows written so far in place.
                Application.DoEvents()
                If ISClose Then
                    ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                    Exit Sub
                End If
                row = i + 1
                CallByName(ws.Cells(row, 1), LookupString(10206), CallType.Let, IO.Path.GetDirectoryName(filePath))
                CallByName(ws.Cells(row, 2), LookupString(10206), CallType.Let, IO.Path.GetFileNameWithoutExtension(filePath))
                CallByName(ws.Cells(row, 3), ResourceLoader.StringResources.GetString(10206), CallType.Let, IO.Path.GetExtension(filePath))
                info = New IO.FileInfo(filePath)
                CallByName(ws.Cells(row, 10), ResourceLoader.StringResources.GetString(10206), CallType.Let, info.CreationTime)
                CallByName(ws.Cells(row, 11), ResourceLoader.StringResources.GetString(10206), CallType.Let, info.LastWriteTime)
                ' Image.FromFile keeps the file open until Dispose is called at the end of the
                ' iteration.
                img = Image.FromFile(filePath)
                CallByName(ws.Cells(row, 4), ResourceLoader.StringResources.GetString(10206), CallType.Let, img.Width)
                CallByName(ws.Cells(row, 5), ResourceLoader.StringResources.GetString(10206), CallType.Let, img.Height)
                CallByName(ws.Cells(row, 6), LookupString(10206), CallType.Let, CStr(img.Width) & CStr(LookupString(37890)) & CStr(img.Height))
                CallByName(ws.Cells(row, 7), ResourceLoader.StringResources.GetString(10206), CallType.Let, img.HorizontalResolution)
                CallByName(ws.Cells(row, 8), ResourceLoader.StringResources.GetString(10206), CallType.Let, img.VerticalResolution)

                ' The ids are standard EXIF tags: 1 and 3 are the latitude and longitude reference
                ' letters, 2 and 4 the coordinates, 271 and 272 camera make and model, and 36867
                ' the original capture date/time.
                For Each item As PropertyItem In img.PropertyItems
                    Select Case item.Id
                        Case 1
                            ' Only the first byte-pair is read as a Char, which is enough for the
                            ' single-letter reference.
                            latRef = CStr(BitConverter.ToChar(item.Value, 0))
                        Case 2
                            ' A coordinate is three rationals, each made of an Int32 numerator and
                            ' an Int32 denominator, so 24 bytes. Other lengths are ignored. For
                            ' example, 40/1, 26/1 and 4614/100 give 40 degrees, 26 minutes and
                            ' 46.14 seconds.
                            If item.Len = 24 Then
                                degrees = BitConverter.ToInt32(item.Value, 0) / BitConverter.ToInt32(item.Value, 4)
                                minutes = BitConverter.ToInt32(item.Value, 8) / BitConverter.ToInt32(item.Value, 12)
                                seconds = BitConverter.ToInt32(item.Value, 16) / BitConverter.ToInt32(item.Value, 20)
                                ' Latitude goes to column 13. The prefix depends on whether the
                                ' reference letter equals the default resource value. Degrees and
                                ' minutes are truncated with Int, while seconds keep their
                                ' fraction.
                                CallByName(ws.Cells(row, 13), ResourceLoader.StringResources.GetString(10206), CallType.Let, IIf(latRef = CStr(LookupString(37534)), ResourceLoader.StringResources.GetString(37896), LookupString(5236)) & CStr(Int(degrees)) & ResourceLoader.StringResources.GetString(37902) & CStr(Int(minutes)) & ResourceLoader.StringResources.GetString(19512) & CStr(seconds) & LookupString(21728))
                            End If
                        Case 3
                            lonRef = CStr(BitConverter.ToChar(item.Value, 0))
                        Case 4
                            If item.Len = 24 Then
                                degrees = BitConverter.ToInt32(item.Value, 0) / BitConverter.ToInt32(item.Value, 4)
                                minutes = BitConverter.ToInt32(item.Value, 8) / BitConverter.ToInt32(item.Value, 12)
                                seconds = BitConverter.ToInt32(item.Value, 16) / BitConverter.ToInt32(item.Value, 20)
                                ' Longitude goes to column 12, built the same way as latitude but
                                ' tested against the longitude reference.
                                CallByName(ws.Cells(row, 12), LookupString(10206), CallType.Let, IIf(lonRef = CStr(LookupString(37540)), ResourceLoader.StringResources.GetString(37896), ResourceLoader.StringResources.GetString(5236)) & CStr(Int(degrees)) & ResourceLoader.StringResources.GetString(37902) & CStr(Int(minutes)) & ResourceLoader.StringResources.GetString(19512) & CStr(seconds) & ResourceLoader.StringResources.GetString(21728))
                            End If
                        Case 271
                            ' The tag bytes are decoded as ASCII text, taken as-is.
                            CallByName(ws.Cells(row, 14), ResourceLoader.StringResources.GetString(10206), CallType.Let, System.Text.Encoding.ASCII.GetString(item.Value))
                        Case 272
                            CallByName(ws.Cells(row, 15), LookupString(10206), CallType.Let, System.Text.Encoding.ASCII.GetString(item.Value))
                        Case 36867
                            ' The capture date is converted by GetImgDate before being written to
                            ' column 9.
                            CallByName(ws.Cells(row, 9), LookupString(10206), CallType.Let, GetImgDate(item))
                    End Select
                Next
                ' Releasing the image here frees the file before the next path is opened.
                img.Dispose()
            Next

            ws.Range(LookupString(37908)).Interior.ColorIndex = 19
            ' The bordered range ends at row UBound + 1, the same last row that the loop writes
            ' to.
            ws.Range(ResourceLoader.StringResources.GetString(37922) & CStr(UBound(ExcelTools.ExcelHelper.State) + 1)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            SetDisplayGridlines(ExcelTools.ExcelHelper.ExcelApp.ActiveWindow, False)
            ' Splitting after column 2 and row 1, then freezing, keeps the header and the first
            ' two columns in view while scrolling.
            ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.SplitColumn = 2
            SetSplitRow(ExcelTools.ExcelHelper.ExcelApp.ActiveWindow, 1)
            SetFreezePanes(ExcelTools.ExcelHelper.ExcelApp.ActiveWindow, True)
            ws = Nothing
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ToggleProgressView(False)
            ' Clearing State stops a later run from reusing this file list.
            ExcelTools.ExcelHelper.State = Nothing
            Me.Hide()
            MsgBox(String.Format(ResourceLoader.StringResources.GetString(37934), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290)))
        Catch ex As Exception
            ' The error path restores screen updating and hides the progress view like the normal
            ' path, then calls RefreshState before showing the error.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ToggleProgressView(False)
            RefreshState()
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
