' Handlers of ExcelToolboxForm11 that open forms declared in no file under any name (CellCommentForm,
' SheetToolForm, OptionsForm, ValueEntryForm). They stay out of the build (README names them).
Partial Public Class ExcelToolboxForm11
    ' from ExcelToolboxForm11.HyperlinkAndCommentDialogs.vb
    Private Sub OpenPageDialog(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A negative result from GetKeyState for key 17 turns the click into a help request:
        ' MessageDialog gets the sender's property and the tool form is never built.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim helpForm As New MessageDialog
            ' The property name comes from string resource 36224 and is read from the sender by
            ' late binding, so any control that has that property can raise this handler.
            helpForm.Tag = CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get)
            Call helpForm.Show()
            Exit Sub
        End If
        Try
            Dim formComment As New CellCommentForm
            With formComment
                ' Same late-bound read as the help branch, but through GetLocalizedString, so both
                ' branches tag their forms with the sender's property.
                .Tag = CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get)
                .chk_PLnotClosing.Checked = chk_PLnotClosing.Checked
                ' This form hides before handing itself to CellCommentForm through Instance, so
                ' only the new form is visible while it runs.
                Call Me.Hide()
                Call .Instance(Me)
                Call .Show()
            End With
        Catch ex As Exception
            ' Any failure while building or showing CellCommentForm ends in the shared MsgErr
            ' report; this form may already be hidden at that point.
            Call ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    ' from ExcelToolboxForm11.CommentShapeAndHyperlinks.vb
    Private Sub ResetOptionsDialogHandler(sender As Object, e As EventArgs)
        If ExcelTools.ExcelHelper.GetKeyState(17) < 0 Then
            Dim x As New MessageDialog
            x.Tag = CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get)
            x.Show()
        Else
            Try
                Dim o As New SheetToolForm
                o.Tag = CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get)
                ' Scope carries over in order: SelectionRadio goes to ClearFormatsRadio,
                ' ActiveSheetRadio to ClearValuesRadio and WorkbookRadio to ClearAllRadio.
                o.ClearFormatsRadio.Checked = SelectionRadio.Checked
                o.ClearValuesRadio.Checked = ActiveSheetRadio.Checked
                o.ClearAllRadio.Checked = WorkbookRadio.Checked
                o.chk_PLnotClosing.Checked = chk_PLnotClosing.Checked
                Me.Hide()
                o.Instance(Me)
                o.Show()
            Catch ex As Exception
                ExcelTools.ExcelHelper.MsgErr()
            End Try
        End If
    End Sub

    ' from ExcelToolboxForm11_print_.vb
    Private Sub ShowOptionsDialog(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Unlike the two handlers above, this help branch writes the sender's property into Text
        ' rather than Tag, and nothing below is wrapped in Try.
        If ExcelTools.ExcelHelper.GetKeyState(17) < 0 Then
            Dim helpDialog As New MessageDialog
            helpDialog.Text = CStr(CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get))
            helpDialog.Show()
            Exit Sub
        End If

        Dim optionsDialog As New OptionsForm
        optionsDialog.Text = CStr(CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get))
        ' The three scope options of this form map one to one onto GroupBox2Radio1 to 3 of
        ' OptionsForm.
        optionsDialog.GroupBox2Radio1.Checked = SelectionRadio.Checked
        optionsDialog.GroupBox2Radio2.Checked = ActiveSheetRadio.Checked
        optionsDialog.GroupBox2Radio3.Checked = WorkbookRadio.Checked
        optionsDialog.chk_PLnotClosing.Checked = chk_PLnotClosing.Checked
        Me.Hide()
        optionsDialog.Instance(Me)
        optionsDialog.Show()
    End Sub

    ' from ExcelToolboxForm11.HelpLink.vb: 替换批注内容 asks for the two texts in ValueEntryForm, declared in no file
    Private Sub ReplaceButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 替换批注内容.Click
        Dim rng As Excel.Range, cell As Excel.Range, comm As String, sht As Excel.Worksheet, app As Excel.Application

        ' Here the help text is read straight from sender.Text by late binding, not through the
        ' resource name.
        If ExcelTools.ExcelHelper.GetKeyState(17) < 0 Then
            Dim helpForm As New MessageDialog
            helpForm.Tag = sender.Text
            helpForm.Show()
            Exit Sub
        End If

        Try
            ' With no workbook open, the handler quits silently and leaves this form as it was.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                Exit Sub
            End If
            sht = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet

            ' An empty SourceFolder gets one reload; if it is still empty, the ZCTIP dialog is
            ' shown modally and nothing is changed.
            If ExcelTools.ExcelHelper.SourceFolder = "" Then
                ExcelTools.ExcelHelper.LoadSourceFolder()
                If ExcelTools.ExcelHelper.SourceFolder = "" Then
                    Dim registerForm As New ZCTIP
                    registerForm.ShowDialog()
                    Exit Sub
                End If
            End If
            If ExcelTools.ExcelHelper.SourceFolder = "" Then
                Exit Sub
            End If

            ' Both texts are cleared before the modal ValueEntryForm opens, so two empty strings
            ' afterwards mean the entry was cancelled and this form simply returns.
            THpzSource = ""
            THpzObject = ""
            Me.Hide()
            Dim entryForm As New ValueEntryForm
            entryForm.Owner = Me
            entryForm.Tag = sender.Text
            entryForm.ShowDialog()
            If THpzSource = "" And THpzObject = "" Then
                Me.Show()
                Exit Sub
            End If

            app = ExcelTools.ExcelHelper.ExcelApp

            If SelectionRadio.Checked Then
                ' A non-range selection, such as a shape, ends the run without a message; the
                ' scope blocks below are then never reached.
                If TypeName(app.Selection) <> "Range" Then
                    If chk_PLnotClosing.Checked Then
                        Me.Show()
                    Else
                        Me.Close()
                    End If
                    Exit Sub
                End If
                If sht.ProtectContents Then
                    MsgBox("当前工作表已被保护，请先解除保护后在使用此功能修改！", MsgBoxStyle.Information, "友情提示")
                    If chk_PLnotClosing.Checked Then
                        Me.Show()
                    Else
                        Me.Close()
                    End If
                    Exit Sub
                End If
                ' HasComment narrows the selection, and Nothing ends the run before any backup is
                ' taken.
                rng = app.Selection
                rng = HasComment(rng)
                If rng Is Nothing Then
                    If chk_PLnotClosing.Checked Then
                        Me.Show()
                    Else
                        Me.Close()
                    End If
                    Exit Sub
                End If
                ' The cells are backed up before their comment text changes, so one undo record
                ' covers the whole batch.
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(rng, 0)
                For Each cell In rng
                    comm = ExcelTools.ExcelHelper.GetComments(cell)
                    If comm <> "" Then
                        ' Every occurrence is replaced: with find "10" and replacement "12", a
                        ' comment "价格 10 元" becomes "价格 12 元". Cells whose GetComments text is
                        ' empty are skipped.
                        cell.Comment.Text(Replace(comm, THpzSource, THpzObject))
                    End If
                Next
            End If

            If ActiveSheetRadio.Checked Then
                If sht.ProtectContents Then
                    MsgBox("当前工作表已被保护，请先解除保护后在使用此功能修改！", MsgBoxStyle.Information, "友情提示")
                    If chk_PLnotClosing.Checked Then
                        Me.Show()
                    Else
                        Me.Close()
                    End If
                    Exit Sub
                End If
                ' Only the sheet's UsedRange is searched, so comments outside it are not touched.
                rng = HasComment(sht.UsedRange)
                If rng Is Nothing Then
                    If chk_PLnotClosing.Checked Then
                        Me.Show()
                    Else
                        Me.Close()
                    End If
                    Exit Sub
                End If
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(rng, 0)
                For Each cell In rng
                    comm = ExcelTools.ExcelHelper.GetComments(cell)
                    If comm <> "" Then
                        cell.Comment.Text(Replace(comm, THpzSource, THpzObject))
                    End If
                Next
            End If

            If WorkbookRadio.Checked Then
                ' The whole workbook is backed up once, before any sheet is visited, so sheets
                ' changed before a protected one can still be undone.
                ExcelTools.ExcelHelper.UndoRecord.BackupWorkbook(app.ActiveWorkbook, 1)
                ' sht is reused as the loop variable, so the active sheet read earlier no longer
                ' matters in this branch.
                For Each sht In app.ActiveWorkbook.Sheets
                    If sht.ProtectContents Then
                        MsgBox(vbCrLf & "工作表：" & sht.Name & "已被保护，请先解除保护后在使用此功能修改！", MsgBoxStyle.Information, "友情提示")
                        ' This stops at the first protected sheet. Sheets earlier in the loop
                        ' keep their replaced text, recorded for undo.
                        ExcelTools.ExcelHelper.UndoRecord.RecordOperation("批量修改批注")
                        If chk_PLnotClosing.Checked Then
                            Me.Show()
                        Else
                            Me.Close()
                        End If
                        Exit Sub
                    End If
                    rng = HasComment(sht.UsedRange)
                    ' A sheet without comments is skipped and the loop moves on to the next sheet.
                    If rng IsNot Nothing Then
                        For Each cell In rng
                            comm = ExcelTools.ExcelHelper.GetComments(cell)
                            If comm <> "" Then
                                cell.Comment.Text(Replace(comm, THpzSource, THpzObject))
                            End If
                        Next
                    End If
                Next
            End If

            app = Nothing
            ' One undo entry is recorded for whichever scope ran; the success message shows even
            ' if no comment held the searched text.
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation("批量修改批注")
            MsgBox("批量修改批注特定内容任务完成。", MsgBoxStyle.Information, "友情提示")
            ' chk_PLnotClosing decides on every exit path whether this form comes back or closes.
            If chk_PLnotClosing.Checked Then
                Me.Show()
            Else
                Me.Close()
            End If
        Catch ex As Exception
            ' Errors from Excel calls inside the loops also land here, after any replacements
            ' already made.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
