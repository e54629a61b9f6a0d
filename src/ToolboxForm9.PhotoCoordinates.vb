' Writes latitude and longitude from the active Excel sheet into the EXIF GPS tags of the photo
' files listed in that sheet. The Button5 handler first refuses sheets where any of four header
' cells matches certain looked-up text. It then walks rows 2 to the last row and builds each photo
' path from columns A and B. For each existing file it sets four GPS properties through
' ApplyExifProperty, saves to a temporary file, copies that back over the original and restores
' the original timestamps.
Imports System.Drawing.Imaging
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ToolboxForm9
    Inherits System.Windows.Forms.Form

    Private stopRequested As Boolean

    '把表格中的坐标写入照片
    Private Sub WritePhotoCoordinates(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim sheet As Excel.Worksheet
        Dim targetSheet As Excel.Worksheet
        Dim lastRow As Integer
        Dim photoPath As String
        Dim photo As System.Drawing.Image
        Dim coordinate As String
        Dim reference As String
        Dim photoFormat As System.Drawing.Imaging.ImageFormat
        Dim createdTime As Date
        Dim modifiedTime As Date
        Dim accessedTime As Date
        Dim row As Integer
        Dim tempFile As String
        Dim header As Object
        Try
            ' With no workbook open, a message is shown and nothing else runs.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox(LookupString(37984), MsgBoxStyle.Information, LookupString(3290))
                Exit Sub
            End If
            sheet = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)
            targetSheet = sheet

            header = Nothing
            header = targetSheet.Range(LookupString(8260)).Value
            ' A cell blocks the run only when both its value's type name and its value equal the
            ' looked-up texts; the same test repeats for three more cells.
            If TypeName(header) = CStr(LookupString(11418)) AndAlso header = LookupString(37546) Then
                MsgBox(LookupString(38030), MsgBoxStyle.Information, LookupString(3290))
                Exit Sub
            End If
            header = targetSheet.Range(LookupString(28484)).Value
            If TypeName(header) = CStr(LookupString(11418)) AndAlso header = LookupString(37556) Then
                MsgBox(LookupString(38030), MsgBoxStyle.Information, LookupString(3290))
                Exit Sub
            End If
            header = targetSheet.Range(LookupString(38090)).Value
            If TypeName(header) = CStr(LookupString(11418)) AndAlso header = LookupString(37680) Then
                MsgBox(LookupString(38030), MsgBoxStyle.Information, LookupString(3290))
                Exit Sub
            End If
            header = targetSheet.Range(LookupString(38098)).Value
            If TypeName(header) = CStr(LookupString(11418)) AndAlso header = LookupString(37688) Then
                MsgBox(LookupString(38030), MsgBoxStyle.Information, LookupString(3290))
                Exit Sub
            End If

            lastRow = ExcelTools.ExcelHelper.GetLastRow(sheet, 0)
            photoPath = ""
            ' One temporary path is reused for every photo and deleted after each copy.
            tempFile = Trim(CStr(LookupString(38106))) & CStr(LookupString(38118))
            photo = Nothing
            coordinate = ""
            reference = ""
            photoFormat = Nothing
            createdTime = Date.MinValue
            modifiedTime = Date.MinValue
            accessedTime = Date.MinValue

            Call ToggleProgressView(True)
            Me.ProgressBar1.Value = 0
            ' Rows 2 to lastRow give lastRow - 1 steps, so the bar ends exactly at its maximum;
            ' for lastRow = 10 that is nine rows and Maximum 9.
            Me.ProgressBar1.Maximum = lastRow - 1

            For row = 2 To lastRow
                Me.ProgressBar1.Value += 1
                Application.DoEvents()
                ' On stop, screen updating, alerts and link prompts are switched back on and the
                ' handler returns; photos already processed stay rewritten.
                If ISClose Then
                    ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                    Exit Sub
                End If

                ' The path joins columns A and B, each read through a property whose name is
                ' looked up; rows whose path does not exist are skipped silently.
                photoPath = CStr(CallByName(targetSheet.Cells(row, 1), CStr(LookupString(38136)), CallType.Get)) & CStr(CallByName(targetSheet.Cells(row, 2), CStr(LookupString(38136)), CallType.Get))
                If IO.File.Exists(photoPath) Then
                    photo = System.Drawing.Image.FromFile(photoPath)
                    photoFormat = photo.RawFormat

                    '纬度
                    coordinate = CStr(targetSheet.Range(CStr(LookupString(38150)) & CStr(row)).Value)
                    reference = CStr(LookupString(37534))
                    ' The reference starts as one looked-up letter and switches to another when
                    ' the coordinate's first character matches a looked-up sign.
                    If Mid(coordinate, 1, 1) = CStr(LookupString(5236)) Then
                        reference = CStr(LookupString(38156))
                    End If
                    ' GPS tags 1 and 2 are the latitude reference (ASCII, type 2) and value
                    ' (rational, type 5); GetBytes on a Char gives two UTF-16 bytes, so an ASCII
                    ' letter is followed by a zero byte.
                    Call ApplyExifProperty(photo, BitConverter.GetBytes(CChar(reference)), 1, 2)
                    Call ApplyExifProperty(photo, BuildSettingsBlock(coordinate), 2, 5)

                    '经度
                    coordinate = CStr(targetSheet.Range(CStr(LookupString(38162)) & CStr(row)).Value)
                    reference = CStr(LookupString(37540))
                    If Mid(coordinate, 1, 1) = CStr(LookupString(5236)) Then
                        reference = CStr(LookupString(38168))
                    End If
                    ' Tags 3 and 4 hold the longitude reference and value the same way.
                    Call ApplyExifProperty(photo, BitConverter.GetBytes(CChar(reference)), 3, 2)
                    Call ApplyExifProperty(photo, BuildSettingsBlock(coordinate), 4, 5)

                    '保留原文件的时间
                    Dim sourceInfo As IO.FileInfo = New IO.FileInfo(photoPath)
                    ' Times are read before the overwrite changes them, then set back after the
                    ' copy.
                    createdTime = sourceInfo.CreationTime
                    modifiedTime = sourceInfo.LastWriteTime
                    accessedTime = sourceInfo.LastAccessTime

                    ' Image.FromFile keeps the source locked until Dispose, so the image is saved
                    ' elsewhere, disposed, and only then copied over the original.
                    photo.Save(tempFile, photoFormat)
                    photo.Dispose()
                    IO.File.Copy(tempFile, photoPath, True)

                    Dim targetInfo As IO.FileInfo = New IO.FileInfo(photoPath)
                    targetInfo.CreationTime = createdTime
                    targetInfo.LastWriteTime = modifiedTime
                    targetInfo.LastAccessTime = accessedTime
                    IO.File.Delete(tempFile)
                End If
            Next

            targetSheet = Nothing
            ' Only screen updating is restored here.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            Call ToggleProgressView(False)
            Me.Refresh()
            MsgBox(String.Format(CStr(LookupString(38174)), MsgBoxStyle.Information, LookupString(3290)))
        Catch ex As Exception
            ' Any failure gives the form back and shows the error. Photos already rewritten stay
            ' changed.
            Call ToggleProgressView(False)
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub ApplyExifProperty(ByVal image As System.Drawing.Image, ByVal data() As Byte, ByVal id As Integer, ByVal propType As Short)
        ' PropertyItem has no public constructor, so the image's first existing item is reused as
        ' a template; an image with no property items makes this index fail, which the caller's
        ' Catch reports.
        Dim item As PropertyItem = image.PropertyItems(0)
        item.Id = id
        item.Type = propType
        item.Value = data
        ' Len must match the byte count, for example 2 for a reference letter.
        item.Len = item.Value.Length
        image.SetPropertyItem(item)
    End Sub

End Class
