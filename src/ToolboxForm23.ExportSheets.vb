' Lets the user pick a folder, lists its .xls files and writes one row per file (name, folder,
' size, creation and modification times) into a new sheet in the active Excel workbook. The chosen
' folder is saved with WriteSetting, and ReadSetting brings it back as the dialog's starting
' folder next time. Screen updating is turned off for the loop and turned back on in each exit
' path: normal end, close during the loop, and exception. The progress bar advances once per file,
' and DoEvents lets a pending close be seen between files.
Imports System.IO
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Partial Public Class ToolboxForm23
    Inherits System.Windows.Forms.Form

    Private Sub ExportSheets(ByVal sender As System.Object, _
ByVal e As System.EventArgs) Handles BT_edit.Click
        Dim ListDir() As String
        Dim index As Integer
        Dim PathName As String
        Dim MyFile As FileInfo
        Dim sheet2 As Microsoft.Office.Interop.Excel.Worksheet
        Dim str As String
        Try
            Dim FolderDialog As New FolderBrowserDialog
            PathName = ExcelTools.ExcelHelper.ReadSetting("")
            If My.Computer.FileSystem.DirectoryExists(PathName) Then
                FolderDialog.SelectedPath = PathName
            End If
            FolderDialog.Description = ""
            ' Cancelling the dialog leaves the workbook and the saved folder unchanged.
            If FolderDialog.ShowDialog <> DialogResult.OK Then Exit Sub
            PathName = FolderDialog.SelectedPath
            ExcelTools.ExcelHelper.WriteSetting("", PathName)
            ' When SaveButton is unchecked only the chosen folder is searched; when checked,
            ' subfolders are searched too.
            ListDir = My.Computer.FileSystem.GetFiles(PathName, CType(IIf(Not SaveButton.Checked, FileIO.SearchOption.SearchTopLevelOnly, FileIO.SearchOption.SearchAllSubDirectories), FileIO.SearchOption), "*.xls").ToArray
            ' With no files found, the method returns before any sheet is created.
            If ListDir.Length = 0 Then Exit Sub

            ' Sheets.Add needs an active workbook, so one is added when none is open.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                ExcelTools.ExcelHelper.ExcelApp.Workbooks.Add()
            End If
            ' Adding before Sheets(1) puts the new sheet first and makes it active, so the
            ' ActiveWindow settings below apply to it.
            sheet2 = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.Sheets.Add(ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.Sheets(1))

            sheet2.Cells(1, 1).Value = "批量工作薄属性汇总表"
            sheet2.Cells(1, 2).Value = "工作薄文件路径"
            sheet2.Cells(1, 3).Value = "文件大小(kb)"
            sheet2.Cells(1, 4).Value = "创建日期"
            sheet2.Cells(1, 5).Value = "修改日期"
            sheet2.Columns(3, Type.Missing).WrapText = True
            sheet2.Columns(4, Type.Missing).WrapText = True
            sheet2.Columns(5, Type.Missing).WrapText = True
            sheet2.Columns(1, Type.Missing).ColumnWidth = 30
            sheet2.Columns(2, Type.Missing).ColumnWidth = 40
            sheet2.Columns("", Type.Missing).ColumnWidth = 28
            sheet2.Rows(1, Type.Missing).HorizontalAlignment = XlConstants.xlCenter
            sheet2.Columns("", Type.Missing).HorizontalAlignment = XlConstants.xlCenter
            sheet2.Rows.RowHeight = 20
            With sheet2.Range(sheet2.Cells(1, 1), sheet2.Cells(1, 5))
                .Interior.ColorIndex = 19
            End With
            ' Borders cover the header plus one row per file; for example, 3 files give rows 1 to
            ' 4.
            With sheet2.Range(sheet2.Cells(1, 1), sheet2.Cells(ListDir.Count + 1, 5)).Borders
                .LineStyle = Excel.XlLineStyle.xlContinuous
            End With
            With ExcelTools.ExcelHelper.ExcelApp.ActiveWindow
                .DisplayGridlines = False
                ' Freezes the first two columns and the header row so they stay visible while
                ' scrolling.
                .SplitColumn = 2
                .SplitRow = 1
                .FreezePanes = True
            End With

            str = ""
            MyFile = Nothing
            ' Paired with SetControlsEnabled(False) at the end and in the Catch.
            SetControlsEnabled(True)
            ProgressBar1.Value = 0
            ' The maximum equals the file count, so one step per file ends exactly at the maximum.
            ProgressBar1.Maximum = ListDir.Count
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False

            For index = 0 To ListDir.Count - 1
                Me.ProgressBar1.Value = Me.ProgressBar1.Value + 1
                Application.DoEvents()
                ' Stops at once if the form is closing, keeping the rows already written and
                ' restoring Excel's screen updating, alerts and link prompts.
                If _isClosing Then
                    ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                    Exit Sub
                End If
                str = ListDir(index)
                ' File index 0 goes to row 2, just below the header.
                sheet2.Cells(index + 2, 1).Value = Path.GetFileName(str)
                sheet2.Cells(index + 2, 2).Value = Path.GetDirectoryName(str)
                MyFile = New FileInfo(str)
                ' FileInfo.Length is in bytes, so it is divided by 1024 for the kb column.
                sheet2.Cells(index + 2, 3).Value = Math.Round(MyFile.Length / 1024, 2)
                sheet2.Cells(index + 2, 4).Value = MyFile.CreationTime
                sheet2.Cells(index + 2, 5).Value = MyFile.LastWriteTime
            Next

            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            SetControlsEnabled(False)
            sheet2 = Nothing
        Catch ex As Exception
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            SetControlsEnabled(False)
            RunSharedInitializer()
        End Try
    End Sub
End Class
