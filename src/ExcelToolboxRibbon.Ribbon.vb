' Ribbon button handlers that either open a tool form or batch-create folders from the selected
' cells. Every handler first checks GetKeyState(17); when the result is negative, it shows a
' MessageDialog carrying the button's Tag instead of doing its action. The form handlers show
' their form non-modally and pass on the clicked control's Tag. The folder handler takes the
' selection, limited to the used range, and asks for a base folder. It then turns each cell into a
' path and creates the missing folders, reporting failures and successes at the end.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Private Sub ShowTagHolderForm(sender As System.Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)

        ' A non-negative key state opens the tool; a negative one shows the info dialog for the
        ' same Tag.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim frm As New TagHolderForm With {.Tag = sender.Tag}
            frm.Show()
        Else
            Dim info As New MessageDialog With {.Tag = sender.Tag}
            info.Show()
        End If

    End Sub

    '按所选单元格的内容批量创建文件夹
    Private Sub 按类名(sender As System.Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)

        ' The check is inverted and returns early here, so the rest of the method runs only for a
        ' non-negative key state.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim info As New MessageDialog With {.Tag = sender.Tag}
            info.Show()
            Exit Sub
        End If

        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub
            Dim sht As Excel.Worksheet = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
            If TypeName(ExcelTools.ExcelHelper.ExcelApp.Selection) <> StringResources.StringLookup.GetString(1166) Then
                MsgBox(StringResources.StringLookup.GetString(320220), vbInformation, "提示")
                Exit Sub
            End If
            ' A Nothing result means there is nothing usable to read, so the user is told and the
            ' method stops.
            Dim rgs As Excel.Range = ExcelHost.Globals.LimitToUsedRange(ExcelTools.ExcelHelper.ExcelApp.Selection, 7)
            If rgs Is Nothing Then
                MsgBox(StringResources.StringLookup.GetString(320264), vbInformation, "提示")
                Exit Sub
            End If

            Dim fbd As New System.Windows.Forms.FolderBrowserDialog()
            ' Starts the dialog at the folder saved under this key last time, if it still exists;
            ' a confirmed choice is written back under the same key.
            Dim f As String = InvokeStringHelper(StringResources.StringLookup.GetString(1056))
            If My.Computer.FileSystem.DirectoryExists(f) Then
                fbd.SelectedPath = f
            End If
            fbd.Description = StringResources.StringLookup.GetString(320304)
            If fbd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                f = fbd.SelectedPath
                ExcelTools.ExcelHelper.WriteSetting(StringResources.StringLookup.GetString(1056), f)
            Else
                Exit Sub
            End If
            ' The trailing backslash lets a relative cell value be appended directly to form a
            ' full path.
            If Right(f, 1) <> "\" Then f &= "\"

            Dim sn As String = ""
            Dim strMain As String = ""
            Dim fp As String = ""
            Dim i As Integer = 0
            Dim fto As Integer = 0
            Dim ff As Integer = 0
            Dim failed As Integer = 0
            Dim dtfp As New List(Of String)
            ' Drive root names such as "C:\" are collected so that cell values starting with a
            ' drive can be recognised as absolute paths.
            Dim di() As System.IO.DriveInfo = System.IO.DriveInfo.GetDrives()
            For Each tdi As IO.DriveInfo In di
                dtfp.Add(tdi.Name)
            Next

            For Each rg As Excel.Range In rgs
                sn = Trim(rg.Value)
                ' Dropping one leading backslash makes a value like "\A\B" relative to the chosen
                ' base folder.
                If Mid(sn, 1, 1) = "\" Then sn = Right(sn, Len(sn) - 1)
                sn = ExcelTools.ExcelHelper.ExcelApp.WorksheetFunction.Clean(sn)
                If sn <> "" Then
                    ' Only the first three characters, upper-cased, are compared, so "d:\x"
                    ' matches the drive root "D:\".
                    If dtfp.Contains(UCase(Mid(sn, 1, 3))) Then
                        ' The drive prefix is kept as is, and only the remainder has its separator
                        ' characters replaced with "/".
                        strMain = Right(sn, Len(sn) - 3)
                        strMain = strMain.Replace("／", "/")
                        strMain = Replace(strMain, "＼", "/")
                        strMain = strMain.Replace("｜", "/")
                        strMain = strMain.Replace("|", "/")
                        strMain = Replace(strMain, "『", "/")
                        strMain = Replace(strMain, "『", "/")
                        strMain = Replace(strMain, "『", "/")
                        strMain = strMain.Replace("『", "/")
                        fp = Mid(sn, 1, 3) & strMain
                    Else
                        sn = Replace(sn, "／", "/")
                        sn = sn.Replace("＼", "/")
                        sn = sn.Replace("｜", "/")
                        sn = sn.Replace("|", "/")
                        sn = sn.Replace("『", "/")
                        sn = Replace(sn, "『", "/")
                        sn = Replace(sn, "『", "/")
                        sn = sn.Replace("『", "/")
                        ' Relative example: base "E:\Out\" and cell "A｜B" give "E:\Out\A/B".
                        ' CreateDirectory also creates missing parent folders, so nested levels
                        ' appear.
                        fp = f & sn
                        ff = ff + 1
                    End If
                    ' Existing folders are skipped and not counted. A failing name is counted and
                    ' reported after the loop, so the remaining cells are still processed.
                    If Not My.Computer.FileSystem.DirectoryExists(fp) Then
                        Try
                            My.Computer.FileSystem.CreateDirectory(fp)
                            i = i + 1
                            ' Checks the same three-character prefix again to count drive-rooted
                            ' creations separately from those under the base folder.
                            If dtfp.Contains(UCase(Mid(sn, 1, 3))) Then fto = fto + 1
                        Catch ex As Exception
                            failed = failed + 1
                        End Try
                    End If
                End If
            Next
            dtfp = Nothing

            If failed > 0 Then MsgBox("有 " & failed & " 个文件夹无法创建，请检查路径名称和写入权限。", vbExclamation, "提示")
            If i > 0 Then MsgBox("未创建文件夹已顺利创建。", vbInformation, "提示")
            ' Opens the base folder only when creations exceed drive-path folders created. Example: 3
            ' created with 2 of them drive-path folders gives 1, so it opens.
            If i - fto > 0 Then Process.Start(f)
        Catch ex As Exception
            ' Any unexpected error in setup or reporting ends in the shared error message. A
            ' single folder failing does not reach this handler.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' Opens ActionForm, setting Tag after construction rather than through an initializer.
    ''' </summary>
    Private Sub 按方法名(sender As System.Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)

        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim frm As New ActionForm
            frm.Tag = sender.Tag
            frm.Show()
        Else
            Dim info As New MessageDialog With {.Tag = sender.Tag}
            info.Show()
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as the other form handlers, opening DetailForm.
    ''' </summary>
    Private Sub ShowDetailForm(sender As System.Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)

        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim frm As New DetailForm
            frm.Tag = sender.Tag
            frm.Show()
        Else
            Dim info As New MessageDialog
            info.Tag = sender.Tag
            info.Show()
        End If

    End Sub

    ''' <summary>
    ''' Same pattern, opening HASHform with the button's Tag.
    ''' </summary>
    Private Sub ShowHashForm(sender As System.Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)

        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim frm As New HASHform With {.Tag = sender.Tag}
            frm.Show()
        Else
            Dim info As New MessageDialog With {.Tag = sender.Tag}
            info.Show()
        End If

    End Sub

End Class
