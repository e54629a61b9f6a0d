' Event handlers for three buttons on the toolbox form. One removes hyperlinks from the selection,
' the active sheet or every worksheet, depending on the scope radio buttons. It backs up what it
' will change through UndoRecord first and records the operation afterwards. The other two copy
' this form's settings into a follow-on dialog, hide this form and show that dialog. Each handler
' first checks GetKeyState(17): a negative result shows a MessageDialog instead, and any exception
' is passed to MsgErr.
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office
Imports System.Windows.Forms
Imports Microsoft.Office.Tools

Partial Public Class ExcelToolboxForm11
    Inherits System.Windows.Forms.Form


    Private Sub RemoveHyperlinksClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command103.Click
        ' A negative key state sends the click to a MessageDialog tagged with a property of the
        ' clicked control, read by name, and no Excel work is done.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim helpForm As New MessageDialog
            helpForm.Tag = CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get)
            Call helpForm.Show()
            Exit Sub
        End If

        Dim targetRange As Excel.Range
        Dim sheet As Excel.Worksheet
        Try
            Dim app As Excel.Application = ExcelTools.ExcelHelper.ExcelApp

            If SelectionRadio.Checked Then
                ' If the selection is not a Range, CType throws and the catch reports it. If the
                ' intersection is empty, Intersect returns Nothing and the handler exits silently.
                targetRange = app.Intersect(CType(app.Selection, Excel.Range), CType(CallByName(app.ActiveSheet, CStr(GetLocalizedString(52516)), CallType.Get), Excel.Range))
                If targetRange Is Nothing Then Exit Sub
                sheet = CType(app.ActiveSheet, Excel.Worksheet)
                ' Protection is checked before any backup, so a protected sheet leaves the undo
                ' record untouched.
                If sheet.ProtectContents Then
                    MsgBox(GetLocalizedString(543438), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    Exit Sub
                End If
                ' The backup comes before deletion so the saved state holds the hyperlinks about
                ' to be removed.
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(targetRange, 0)
                For Each cell As Excel.Range In targetRange
                    DeleteHyperlinks(cell.Hyperlinks)
                Next
            End If

            If ActiveSheetRadio.Checked Then
                sheet = CType(app.ActiveSheet, Excel.Worksheet)
                If IsSheetProtected(sheet) Then
                    MsgBox(GetLocalizedString(543438), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    Exit Sub
                End If
                ' The backup covers UsedRange, while deletion walks the range read from the sheet
                ' by name, as in selection mode.
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(sheet.UsedRange, 0)
                For Each cell As Excel.Range In CallByName(app.ActiveSheet, CStr(GetLocalizedString(52516)), CallType.Get)
                    DeleteHyperlinks(cell.Hyperlinks)
                Next
            End If

            If WorkbookRadio.Checked Then
                ' The whole workbook is backed up once, before any sheet is checked or changed.
                ExcelTools.ExcelHelper.UndoRecord.BackupWorkbook(app.ActiveWorkbook, 1)
                For Each sheet In app.ActiveWorkbook.Worksheets
                    ' A protected sheet stops the entire run, and the message starts with that
                    ' sheet's name.
                    If IsSheetProtected(sheet) Then
                        MsgBox(sheet.Name & CStr(GetLocalizedString(543438)), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                        Exit Sub
                    End If
                    For Each cell As Excel.Range In sheet.UsedRange
                        DeleteHyperlinks(cell.Hyperlinks)
                    Next
                Next
            End If

            app = Nothing
            ' This point is reached only when no scope exited early, so early exits skip both the
            ' recorded operation and the completion message.
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(ResourceLoader.StringResources.GetString(543472))
            MsgBox(GetLocalizedString(543490), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
            ' When the keep-open box is checked, the form is reactivated instead of closed.
            If chk_PLnotClosing.Checked Then
                Call Me.Activate()
            Else
                Call Me.Close()
            End If
        Catch ex As Exception
            Call ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub OpenOptionsDialog2(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command46.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim helpForm As New MessageDialog
            helpForm.Tag = CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get)
            Call helpForm.Show()
            Exit Sub
        End If
        Try
            ' The builder receives the clicked control's property as its Tag and the keep-open
            ' setting.
            Dim formBuilder As New HyperlinkBuilderForm
            With formBuilder
                .Tag = CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get)
                .chk_PLnotClosing.Checked = chk_PLnotClosing.Checked
                ' This form is hidden, not closed, and is passed to the new dialog's Instance
                ' before that dialog is shown.
                Call Me.Hide()
                Call .Instance(Me)
                Call .Show()
            End With
        Catch ex As Exception
            Call ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub OpenPicCommentDialog(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command102.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim helpForm As New MessageDialog
            helpForm.Tag = CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get)
            Call helpForm.Show()
            Exit Sub
        End If
        Try
            Dim formPicComment As New PLpicComment
            With formPicComment
                .Tag = CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get)
                ' The three scope radios map in order to FW1, FW2 and FW3: selection, active sheet
                ' and workbook.
                .FW1.Checked = SelectionRadio.Checked
                .FW2.Checked = ActiveSheetRadio.Checked
                .FW3.Checked = WorkbookRadio.Checked
                .chk_PLnotClosing.Checked = chk_PLnotClosing.Checked
                Call Me.Hide()
                Call .Instance(Me)
                Call .Show()
            End With
        Catch ex As Exception
            Call ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
