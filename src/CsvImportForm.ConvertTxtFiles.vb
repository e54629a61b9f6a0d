' Imports a set of text files chosen by the user in one of three ways: joined and saved as a
' single text file, joined and split into one worksheet, or split file by file into separate
' worksheets of one workbook. ConvertButton_Click reads every file with the encoding picked on the
' form and advances the progress bar once per file. It passes parsing to TextToSheet, along with
' the delimiter typed on the form. Before each read, both read loops check _hasLoaded; when it is
' set, they turn Excel's screen updating, alerts and link prompts back on and leave at once. The
' two link handlers only show fixed messages from StringTable.
Imports System.IO
Imports System.Text
Imports Microsoft.Office.Interop
Imports ExcelTools
Imports ResourceStrings

Partial Public Class CsvImportForm
    Inherits System.Windows.Forms.Form

#Region "TXT导入工作表"

    ''' <summary>
    ''' Handles the import button. The radio buttons and check box on the form choose the path, and
    ''' each path that finishes shows a message with the number of picked files appended.
    ''' </summary>
    Private Sub ConvertButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_Button1.Click
        Dim mergeToFile As Boolean       '合并为一个文本文件
        Dim singleSheet As Boolean
        Dim oneSheetPerFile As Boolean   '每个文件一个工作表
        Dim STcoms As String             '定界符
        Dim TEXTtoFILE As String
        Dim fileText As String
        Dim streamencoding As Encoding   '编码格式
        Dim lastIndex As Integer
        Dim fileIndex As Integer
        Dim OFD As System.Windows.Forms.SaveFileDialog
        Dim lastDir As String
        Dim FOLDERPATH As String
        Dim SHtemp As Excel.Worksheet
        Dim Templet1 As Excel.Workbook
        Dim sheetCount As Integer
        Dim targetSheet As Excel.Worksheet
        Dim firstSheet As Excel.Worksheet
        Dim lastFile As Integer
        Try
            ' The picker gets the folder and subfolder choices from the form. An empty list means
            ' nothing was chosen, so the user is told and nothing else runs.
            Dim SaveCSVnames As List(Of String) = ExcelHelper.ShowFilePicker(Me.RadioFold.Checked, Me.Czml.Checked, StringTable.GetString(23164), "", StringTable.GetString(19196), StringTable.GetString(19214))
            If SaveCSVnames.Count = 0 Then
                MsgBox(StringTable.GetString(22982), MsgBoxStyle.Information, StringTable.GetString(3290))
                Exit Sub
            End If

            Me.SuspendLayout()
            mergeToFile = TXTr1.Checked
            singleSheet = TXTr2.Checked
            oneSheetPerFile = TXToneSheet.Checked
            STcoms = TXTcomFGF.Text
            TEXTtoFILE = ""
            fileText = ""
            ' List index 0 selects the encoding named by string 11902, and any other choice falls
            ' back to Encoding.Default. The same encoding is used for reading and, in the merge
            ' case, for writing.
            streamencoding = CType(IIf(TXTcom1.SelectedIndex = 0, Encoding.GetEncoding(StringTable.GetString(11902)), Encoding.Default), Encoding)
            ' The bar counts files and steps once before each read, so with three files it runs
            ' from 0 to 3.
            Me.TXT_ProgressBar1.Maximum = SaveCSVnames.Count
            Me.TXT_ProgressBar1.Value = 0
            SetTxtControlsEnabled(True)

            ' Merging to a file wins over the sheet options. One combined worksheet is built only
            ' when neither merge nor one-sheet-per-file is chosen.
            If mergeToFile OrElse Not oneSheetPerFile Then
                '读取所有文件内容并合并
                lastIndex = SaveCSVnames.Count - 1
                For fileIndex = 0 To lastIndex
                    Me.TXT_ProgressBar1.Value = Me.TXT_ProgressBar1.Value + 1
                    ' Lets pending form events run before the flag below is checked.
                    Application.DoEvents()
                    If _hasLoaded Then
                        ExcelHelper.ExcelApp.ScreenUpdating = True
                        ExcelHelper.ExcelApp.DisplayAlerts = True
                        ExcelHelper.ExcelApp.AskToUpdateLinks = True
                        Exit Sub
                    End If
                    fileText = File.ReadAllText(SaveCSVnames(fileIndex), streamencoding)
                    ' A file without a trailing newline gets one before the next file, so its
                    ' last line does not run into the next file's first line.
                    If TEXTtoFILE <> "" AndAlso Not TEXTtoFILE.EndsWith(vbLf) AndAlso Not TEXTtoFILE.EndsWith(vbCr) Then TEXTtoFILE = TEXTtoFILE & vbCrLf
                    TEXTtoFILE = TEXTtoFILE & fileText
                Next
                SetTxtControlsEnabled(False)

                If mergeToFile Then
                    '保存为文本文件
                    OFD = New System.Windows.Forms.SaveFileDialog
                    ' The last save folder is kept in a setting. It seeds the dialog only if it
                    ' still exists, and pressing OK stores the new file's folder back.
                    lastDir = ExcelHelper.ReadSetting(StringTable.GetString(19518))
                    If My.Computer.FileSystem.DirectoryExists(lastDir) Then
                        OFD.InitialDirectory = lastDir
                    End If
                    OFD.FileName = StringTable.GetString(23174)
                    OFD.Filter = StringTable.GetString(23214)
                    OFD.Title = StringTable.GetString(23250)
                    FOLDERPATH = ""
                    If OFD.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        FOLDERPATH = OFD.FileName
                        ExcelTools.ExcelHelper.WriteSetting(StringTable.GetString(19518), ExcelHelper.GetDirectoryPath(FOLDERPATH))
                    End If
                    ' A cancelled dialog leaves the path empty, so nothing is written and no
                    ' message appears.
                    If FOLDERPATH <> "" Then
                        File.WriteAllText(FOLDERPATH, TEXTtoFILE, streamencoding)
                        Me.ResumeLayout()
                        MsgBox(StringTable.GetString(23272) & SaveCSVnames.Count, MsgBoxStyle.Information, StringTable.GetString(3290))
                    End If
                Else
                    '导入到一个工作表
                    If ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                        ExcelHelper.ExcelApp.Workbooks.Add()
                    End If
                    ' The active sheet is reused only when IsSheetBlank reports it empty.
                    ' Otherwise a new sheet is added to the active workbook, so existing data is
                    ' not overwritten.
                    SHtemp = CType(ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)
                    If Not ExcelHelper.IsSheetBlank(SHtemp, False) Then
                        SHtemp = CType(ExcelHelper.ExcelApp.ActiveWorkbook.Worksheets.Add(), Excel.Worksheet)
                    End If
                    ' Screen updating is turned off only around the parse and write into the
                    ' sheet.
                    ExcelHelper.ExcelApp.ScreenUpdating = False
                    TextToSheet(SHtemp, TEXTtoFILE, STcoms, "")
                    ExcelHelper.ExcelApp.ScreenUpdating = True
                    Me.ResumeLayout()
                    MsgBox(StringTable.GetString(23322) & SaveCSVnames.Count, MsgBoxStyle.Information, StringTable.GetString(3290))
                End If
            Else
                '每个文件导入一个工作表
                If ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                    ExcelHelper.ExcelApp.Workbooks.Add()
                End If
                Templet1 = ExcelHelper.ExcelApp.ActiveWorkbook
                ' The active workbook is reused only when it holds exactly one sheet and that
                ' sheet is blank. Any other state gets a fresh workbook.
                If Templet1.Worksheets.Count <> 1 Then
                    Templet1 = ExcelHelper.ExcelApp.Workbooks.Add()
                Else
                    firstSheet = CType(Templet1.Worksheets(1), Excel.Worksheet)
                    If Not ExcelHelper.IsSheetBlank(firstSheet, False) Then
                        Templet1 = ExcelHelper.ExcelApp.Workbooks.Add()
                    End If
                End If
                ' Files fill the workbook's existing sheets first, by position, and each file past
                ' that count gets an added sheet. For example, with one existing sheet and three
                ' files, file 0 goes to sheet 1, and files 1 and 2 each add a sheet.
                sheetCount = Templet1.Worksheets.Count
                targetSheet = Nothing
                ExcelHelper.ExcelApp.ScreenUpdating = False
                lastFile = SaveCSVnames.Count - 1
                For fileIndex = 0 To lastFile
                    Me.TXT_ProgressBar1.Value = Me.TXT_ProgressBar1.Value + 1
                    Application.DoEvents()
                    If _hasLoaded Then
                        ExcelHelper.ExcelApp.ScreenUpdating = True
                        ExcelHelper.ExcelApp.DisplayAlerts = True
                        ExcelHelper.ExcelApp.AskToUpdateLinks = True
                        Exit Sub
                    End If
                    fileText = File.ReadAllText(SaveCSVnames(fileIndex), streamencoding)
                    If fileIndex + 1 > sheetCount Then
                        targetSheet = CType(Templet1.Worksheets.Add(), Excel.Worksheet)
                    Else
                        targetSheet = CType(Templet1.Worksheets(fileIndex + 1), Excel.Worksheet)
                    End If
                    ' Unlike the single-sheet path, which passes an empty string, this path passes
                    ' each file's path along with its text.
                    TextToSheet(targetSheet, fileText, STcoms, SaveCSVnames(fileIndex))
                Next
                ExcelHelper.ExcelApp.ScreenUpdating = True
                SetTxtControlsEnabled(False)
                Me.ResumeLayout()
                MsgBox(StringTable.GetString(23382) & SaveCSVnames.Count, MsgBoxStyle.Information, StringTable.GetString(3290))
            End If
        Catch ex As Exception
            ' Any failure, such as an unreadable file or an Excel error, ends here: Excel's display,
            ' the options and the layout are given back before the error is shown.
            ExcelHelper.ExcelApp.ScreenUpdating = True
            SetTxtControlsEnabled(False)
            Me.ResumeLayout()
            ExcelHelper.MsgErr()
        End Try
    End Sub

#End Region

#Region "界面超级链接"

    ''' <summary>
    ''' Shows a fixed help text from StringTable under the shared caption 3290.
    ''' </summary>
    Private Sub ShowHelpMessage(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        MsgBox(StringTable.GetString(23798), MsgBoxStyle.Information, StringTable.GetString(3290))
    End Sub

    ''' <summary>
    ''' Shows a second fixed text under the same caption.
    ''' </summary>
    Private Sub ShowInfoMessage(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        MsgBox(StringTable.GetString(23932), MsgBoxStyle.Information, StringTable.GetString(3290))
    End Sub

#End Region

End Class
