' Merges several text files picked by the user into one file saved where the user chooses. The
' click handler reads each file whole with one encoding, can cut the header off every file after
' the first, adds a line break where one is missing, and writes the result with that same
' encoding. A progress bar counts the files, and a form flag checked on each pass can end the loop
' early.
Imports System.IO
Imports System.Text

Partial Public Class CsvImportForm
    Inherits System.Windows.Forms.Form

    Private Sub ExportButton_Click(sender As Object, e As EventArgs) Handles CSV_Button1.Click
        Try
            Dim fileName As List(Of String) = ExcelTools.ExcelHelper.ShowFilePicker(CSV_R2.Checked, CSV_ZML.Checked, ResourceStrings.StringTable.GetString(22972), "", ResourceStrings.StringTable.GetString(19196), CStr(GetResourceText(19214)))
            ' An empty list ends the handler before any layout or progress state is touched.
            If fileName.Count = 0 Then
                MsgBox(ResourceStrings.StringTable.GetString(22982), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                Exit Sub
            End If

            Me.SuspendLayout()

            '变量
            Dim chkHang As Boolean = CSV_chkHLSH.Checked
            Dim allText As String = ""
            Dim fileText As String = ""
            Dim headerEnd As Integer = 0
            ' Index 0 picks the named encoding and any other choice picks the system default;
            ' reading and writing both use this one encoding.
            Dim fileEncoding As Encoding = CType(IIf(CSVcom1.SelectedIndex = 0, Encoding.GetEncoding(ResourceStrings.StringTable.GetString(11902)), Encoding.Default), Encoding)

            '进度条显示
            CSV_ProgressBar1.Maximum = fileName.Count
            CSV_ProgressBar1.Value = 0
            SetCsvControlsEnabled(True)

            For i As Integer = 0 To fileName.Count - 1
                ' The bar moves before the file is read, so it counts files started; DoEvents lets
                ' the form repaint and take input during the loop.
                CSV_ProgressBar1.Value = CSV_ProgressBar1.Value + 1
                Application.DoEvents()
                ' When the flag is set, Excel's display flags are switched back on and the handler
                ' returns without saving anything.
                If _hasLoaded Then
                    ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                    Exit Sub
                End If

                '当前文本的内容
                fileText = File.ReadAllText(fileName(i), fileEncoding)
                If i > 0 AndAlso chkHang Then
                    ' InStr is 1-based and gives 0 when nothing is found, which keeps the file
                    ' whole. For a match at position 4, Len - 4 - 1 characters remain, so the
                    ' first 5 characters are dropped.
                    headerEnd = InStr(fileText, ResourceStrings.StringTable.GetString(10494), CompareMethod.Binary)
                    If headerEnd > 0 Then
                        fileText = Strings.Right(fileText, Len(fileText) - headerEnd - 1)
                    End If
                End If
                ' A file without a trailing newline gets one before the next file, so its last line
                ' does not run into the next file's first line.
                If allText <> "" AndAlso Not allText.EndsWith(vbLf) AndAlso Not allText.EndsWith(vbCr) Then allText = allText & vbCrLf
                allText = allText & fileText
            Next

            SetCsvControlsEnabled(False)

            Dim fd As New System.Windows.Forms.SaveFileDialog
            Dim lastPath As String = ExcelTools.ExcelHelper.ReadSetting(CStr(GetResourceText(19518)))
            ' The stored folder becomes the start folder only when it differs from the shared
            ' value.
            If CStr(GetSharedValue()) <> lastPath Then
                fd.InitialDirectory = lastPath
            End If
            fd.Title = ResourceStrings.StringTable.GetString(23020)
            fd.Filter = CStr(GetResourceText(23060))
            fd.FileName = ResourceStrings.StringTable.GetString(23096)

            Dim savePath As String = ""
            If fd.ShowDialog() = DialogResult.OK Then
                savePath = fd.FileName
                ' Only the folder of the chosen path is stored, for the next dialog.
                ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(19518), ExcelTools.ExcelHelper.GetDirectoryPath(savePath))
            End If

            ' A cancelled dialog leaves savePath empty, so nothing is written and no count is
            ' shown.
            If savePath <> "" Then
                File.WriteAllText(savePath, allText, fileEncoding)
                Me.ResumeLayout()
                MsgBox(ResourceStrings.StringTable.GetString(23118) & fileName.Count, MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
            End If
        Catch ex As Exception
            ' Any failure ends the merge: the options and the layout are given back before the
            ' error is shown.
            SetCsvControlsEnabled(False)
            Me.ResumeLayout()
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
