' Creates folders from the text in the selected Excel cells. On load, the path box gets the saved
' "FolderCreatePath" setting or the desktop, and browsing updates both the box and the setting.
' The create button walks the selection, or only its visible cells when the checkbox is ticked.
' Text that starts with an existing drive name is an absolute path; any other text goes under the
' chosen folder. Disallowed characters are stripped and missing folders are created, and counts of
' created, failed and relative folders decide which messages and shell window follow.
Imports Microsoft.Office.Interop
Imports System.IO
Imports ExcelTools
Public Class MainForm4

    Private Sub MainForm4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Owner = ExcelHelper.GetOwnerForm(Me)
            ' The saved path is used only if it still exists; otherwise the box stays empty and
            ' falls back to the desktop below.
            If My.Computer.FileSystem.DirectoryExists(ExcelHelper.ReadSetting("FolderCreatePath")) Then
                PathTextBox.Text = ExcelHelper.ReadSetting("FolderCreatePath")
            End If
            If PathTextBox.Text = "" Then
                PathTextBox.Text = My.Computer.FileSystem.SpecialDirectories.Desktop
            End If
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            Dim openFD As New FolderBrowserDialog
            Dim selectedPath As String = ""
            Dim strPah As String = ""
            ' strPah stays empty unless the box holds an existing folder, and only then is the
            ' saved setting tried as the dialog's start folder.
            If PathTextBox.Text <> "" Then
                If My.Computer.FileSystem.DirectoryExists(PathTextBox.Text) Then
                    openFD.SelectedPath = PathTextBox.Text
                    strPah = PathTextBox.Text
                End If
            End If
            If strPah = "" Then
                If My.Computer.FileSystem.DirectoryExists(ExcelHelper.ReadSetting("FolderCreatePath")) Then
                    openFD.SelectedPath = ExcelHelper.ReadSetting("FolderCreatePath")
                End If
            End If
            If openFD.ShowDialog = Windows.Forms.DialogResult.OK Then
                selectedPath = openFD.SelectedPath
                PathTextBox.Text = selectedPath
                ' Saving the choice lets the next load and browse start from it.
                ExcelHelper.WriteSetting("FolderCreatePath", selectedPath)
            End If
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim dynamicRng As Excel.Range = Nothing
        Dim cellText As String = Nothing
        Dim createdCount As Integer = 0
        Dim driveCount As Integer = 0
        Dim relativeCount As Integer = 0
        Dim failedCount As Integer = 0
        Dim aList As List(Of String) = Nothing
        Dim di As DriveInfo = Nothing
        Dim Paths As String = Nothing
        Dim dr() As DriveInfo = Nothing
        Dim subPath As String = Nothing
        Dim fullPath As String = Nothing

        Try
            If ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub

            Dim sht As Excel.Worksheet = CType(ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)

            ' Selection can be a shape or chart, so the type is checked before the cast to Range.
            If TypeName(ExcelHelper.ExcelApp.Selection) <> "Range" Then
                MsgBox("请先选择需要生成文件夹的单元格区域！", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If

            dynamicRng = CType(ExcelHelper.ExcelApp.Selection, Excel.Range)

            ' SpecialCells on a one-cell selection works on the whole used range, so the result is
            ' intersected back to the selection. If either call throws, the empty catch leaves
            ' dynamicRng as it was.
            Try
                If CheckBox1.Checked Then
                    dynamicRng = dynamicRng.SpecialCells(Excel.XlCellType.xlCellTypeVisible)
                    If dynamicRng IsNot Nothing Then
                        dynamicRng = ExcelHelper.ExcelApp.Intersect(dynamicRng, CType(ExcelHelper.ExcelApp.Selection, Excel.Range))
                    End If
                End If
            Catch ex As Exception
            End Try

            If dynamicRng IsNot Nothing Then
                dynamicRng = ExcelHelper.TrimRange(dynamicRng, 7)
            End If
            ' The trimmed range can come back as Nothing, which ends the run with a message.
            If dynamicRng Is Nothing Then
                MsgBox("所选区域中没有可用的单元格！", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If

            Paths = PathTextBox.Text
            If Paths.Trim = "" Then
                MsgBox("请先选择存放文件夹的位置！", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If
            If Not Directory.Exists(Paths) Then
                MsgBox("存放文件夹的位置不存在，请重新选择！", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If

            ' A trailing backslash lets plain concatenation form a child path, e.g. "C:\Out" and
            ' "A\B" give "C:\Out\A\B".
            If Strings.Right(Paths, 1) <> "\" Then
                Paths = Paths & "\"
            End If

            cellText = ""
            subPath = ""
            fullPath = ""
            createdCount = 0
            driveCount = 0
            relativeCount = 0
            aList = New List(Of String)

            ' Drive names look like "C:\", so a cell is absolute when its first three characters,
            ' upper-cased, match one; "d:\Data\x" matches if drive D exists.
            dr = DriveInfo.GetDrives()
            For Each di In dr
                aList.Add(di.Name)
            Next

            For Each cell As Excel.Range In dynamicRng
                ' An empty cell's Value is Nothing, and CStr turns it into "", which the check
                ' below skips.
                cellText = Trim(CStr(cell.Value))
                ' One leading backslash is dropped, so "\Sub" is created under the chosen folder.
                If Mid(cellText, 1, 1) = "\" Then
                    cellText = Strings.Right(cellText, Len(cellText) - 1)
                End If
                ' Clean strips non-printing characters such as line breaks typed into cells.
                cellText = ExcelHelper.ExcelApp.WorksheetFunction.Clean(cellText)
                If cellText <> "" Then
                    If aList.Contains(Mid(cellText, 1, 3).ToUpper) Then
                        ' The colon is stripped only after the three-character drive prefix is
                        ' split off, keeping "D:\" intact. Backslashes are kept, so "Data\x"
                        ' creates both levels.
                        subPath = Strings.Right(cellText, Len(cellText) - 3)
                        subPath = Replace(subPath, "/", "")
                        subPath = Replace(subPath, "*", "")
                        subPath = Replace(subPath, "?", "")
                        subPath = Replace(subPath, """", "")
                        subPath = Replace(subPath, "<", "")
                        subPath = Replace(subPath, ">", "")
                        subPath = Replace(subPath, "|", "")
                        subPath = Replace(subPath, ":", "")
                        fullPath = Mid(cellText, 1, 3) & subPath
                        driveCount += 1
                    Else
                        cellText = Replace(cellText, "/", "")
                        cellText = Replace(cellText, "*", "")
                        cellText = Replace(cellText, "?", "")
                        cellText = Replace(cellText, """", "")
                        cellText = Replace(cellText, "<", "")
                        cellText = Replace(cellText, ">", "")
                        cellText = Replace(cellText, "|", "")
                        cellText = Replace(cellText, ":", "")
                        fullPath = Paths & cellText
                    End If
                    ' Folders that already exist are not counted. A failure is counted and reported
                    ' after the loop, so the remaining cells are still processed.
                    If Not My.Computer.FileSystem.DirectoryExists(fullPath) Then
                        Try
                            My.Computer.FileSystem.CreateDirectory(fullPath)
                            createdCount += 1
                            ' This counts folders created under the chosen folder; a nonzero count
                            ' makes that folder open at the end.
                            If Not aList.Contains(Mid(cellText, 1, 3).ToUpper) Then
                                relativeCount += 1
                            End If
                        Catch ex As Exception
                            failedCount += 1
                        End Try
                    End If
                End If
            Next

            aList = Nothing
            ' The form closes before the result messages, so they appear over Excel.
            Me.Close()

            If failedCount > 0 Then
                MsgBox("有 " & failedCount & " 个文件夹无法创建，请检查路径名称和写入权限。", MsgBoxStyle.Exclamation, "提示")
            End If
            If createdCount > 0 Then
                MsgBox("文件夹已生成完毕！", MsgBoxStyle.Information, "提示")
            End If
            If relativeCount > 0 Then
                ' Starting a folder path opens it in the shell's file browser.
                Process.Start(Paths)
            End If
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
