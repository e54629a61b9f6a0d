' Ribbon button handlers that each branch on GetKeyState(17): a non-negative result opens a form,
' and a negative one opens MessageDialog instead. The folder handler reads path text from the
' selected cells and creates a directory for each one. Relative paths are joined to a base folder
' that is kept in a setting between runs. Counters gathered in the loop decide which messages
' appear and whether the base folder opens afterwards.
Imports System.IO
Imports Microsoft.Office.Interop.Excel
Imports AppHost

Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase


    ''' <summary>
    ''' Shows DetailForm2 modelessly, with the clicked control's image as its icon.
    ''' </summary>
    Private Sub ShowPrimaryForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)

        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim form As New DetailForm2
            SetFormIcon(form, sender.Image)
            form.Show()
        Else
            Dim aa As New MessageDialog
            SetFormIcon(aa, sender.Image)
            aa.Show()
        End If
    End Sub

    Private Sub ExportSheetsToFolder(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Try
                ' With no open workbook, the click does nothing and shows no message.
                If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub
                Dim sht As Worksheet = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet

                If TypeName(ExcelTools.ExcelHelper.ExcelApp.Selection) <> "Range" Then MsgBoxShow("请选择存储附件路径的范围", MsgBoxStyle.Information, PubTitle) : Exit Sub
                ' A Nothing result from GetRng means the selection cannot be used, so the user is
                ' told and the handler stops.
                Dim rng As Range = ActionHelper.GetRng(ExcelTools.ExcelHelper.ExcelApp.Selection, 7)
                If rng Is Nothing Then MsgBoxShow("请选择存储附件路径的范围，范围的起始位置应为““附件””列", MsgBoxStyle.Information, PubTitle) : Exit Sub
                Dim dlg As New FolderBrowserDialog
                ' The last chosen folder preselects the dialog only if it still exists; a
                ' cancelled dialog ends the handler without saving.
                Dim p As String = ExcelTools.ExcelHelper.ReadSetting(SettingsRelativePath)
                If My.Computer.FileSystem.DirectoryExists(p) Then
                    dlg.SelectedPath = p
                End If
                dlg.Description = "请选择附件存放的文件夹"
                If dlg.ShowDialog = DialogResult.OK Then
                    p = dlg.SelectedPath
                    SaveSetting(SettingsRelativePath, p)
                Else : Exit Sub
                End If
                ' A trailing backslash lets relative cell paths be joined by plain concatenation.
                If Right(p, 1) <> "\" Then
                    p = p & "\"
                End If
                Dim Str1 As String = ""
                Dim s2 As String = ""
                Dim fj As String = ""
                Dim i1 As Integer = 0
                Dim i2 As Integer = 0
                Dim i3 As Integer = 0
                Dim i4 As Integer = 0
                ' DriveInfo names look like "C:\", so comparing them with a cell's first three
                ' upper-cased characters marks absolute paths.
                Dim alldrs As New List(Of String)
                For Each d As DriveInfo In DriveInfo.GetDrives
                    alldrs.Add(d.Name)
                Next
                For Each c As Range In rng                       '遍历选定区域的行
                    Str1 = Trim(c.Value)
                    ' One leading backslash is dropped, so "\a\b" becomes the relative "a\b";
                    ' Clean then removes non-printing characters.
                    If Mid(Str1, 1, 1) = "\" Then Str1 = Right(Str1, Len(Str1) - 1)
                    Str1 = ExcelTools.ExcelHelper.ExcelApp.WorksheetFunction.Clean(Str1)
                    If Str1 <> "" Then
                        If alldrs.Contains(UCase(Mid(Str1, 1, 3))) Then
                            ' Only the part after the drive is sanitised, which keeps the colon;
                            ' "c:\x/y" becomes "c:\x\y" and counts in i2, while "x:y" becomes p &
                            ' "x\y" and counts in i3.
                            s2 = Right(Str1, Len(Str1) - 3)
                            s2 = s2.Replace("/", "\")
                            s2 = s2.Replace("\\", "\")
                            s2 = s2.Replace("*", "\")
                            s2 = s2.Replace("?", "\")
                            s2 = s2.Replace(":", "\")
                            s2 = s2.Replace("<", "\")
                            s2 = s2.Replace(">", "\")
                            s2 = s2.Replace("|", "\")
                            fj = Mid(Str1, 1, 3) & s2
                            i2 = i2 + 1
                        Else
                            Str1 = Str1.Replace("/", "\")
                            Str1 = Str1.Replace("\\", "\")
                            Str1 = Str1.Replace("*", "\")
                            Str1 = Str1.Replace("?", "\")
                            Str1 = Str1.Replace(":", "\")
                            Str1 = Str1.Replace("<", "\")
                            Str1 = Str1.Replace(">", "\")
                            Str1 = Str1.Replace("|", "\")
                            fj = p & Str1
                            i3 = i3 + 1
                        End If
                        ' A path already taken by a file is skipped; i1 counts every
                        ' CreateDirectory call that returns without error.
                        If Not My.Computer.FileSystem.FileExists(fj) Then
                            Try
                                ' Failures are counted in i4 and reported after the loop, so one bad
                                ' path does not stop the remaining cells.
                                My.Computer.FileSystem.CreateDirectory(fj)
                                i1 = i1 + 1
                            Catch ex As Exception
                                i4 = i4 + 1
                            End Try
                        End If
                    End If
                Next
                alldrs = Nothing
                If i4 > 0 Then
                    MsgBoxShow("有 " & i4 & " 个文件夹无法创建，请检查路径名称和写入权限。", MsgBoxStyle.Exclamation, PubTitle)
                End If
                If i1 > 0 Then
                    MsgBoxShow("已发布附件。", MsgBoxStyle.Information, PubTitle)
                End If
                ' The base folder opens when i1 exceeds i2: 3 created with 2 absolute cells gives
                ' 1 and opens it, while 2 and 2 gives 0.
                If (i1 - i2) > 0 Then
                    OpenPath(p)
                End If
            Catch ex As Exception
                ExcelTools.ExcelHelper.MsgErr()
            End Try
        Else
            ' Unlike the other handlers, this dialog is modal and gets the image through Tag.
            Dim aa As New MessageDialog
            aa.Tag = sender.Image
            aa.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Branches like ShowPrimaryForm, but TagForm receives the image through Tag instead of
    ''' SetFormIcon.
    ''' </summary>
    Private Sub ShowSecondaryForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim form As New TagForm
            form.Tag = sender.Image
            form.Show()
        Else
            Dim aa As New MessageDialog
            SetFormIcon(aa, sender.Image)
            aa.Show()
        End If
    End Sub

End Class
