' Ribbon click handlers for the ToolboxRibbon: one rewrites the cells of the selection in place,
' and the rest open a form or run a helper command. Every handler starts with the same guard. When
' AddInHelpers.GetKeyState(17) returns a negative value, it opens a MessageDialog tagged with a
' property of the clicked control, read through CallByName, and returns without doing its normal
' work. Forms opened for the real work get the same Tag value, so each form can tell which control
' opened it. The cell cleaner works through the shared AddInHelpers._excelApp and turns screen
' updating off only while it rewrites cells.
Option Explicit On

Imports Microsoft.Office.Tools.Ribbon
Imports WorkbookHelpers
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ToolboxRibbon
    Inherits RibbonBase

    '清理选择区域内的单元格
    Private Sub CleanSelectedCells(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        Dim value As Object
        ' Guard shared by every handler in this class: a negative key state diverts the click to a
        ' modeless MessageDialog, and the cleaning below never runs.
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim helpForm As New MessageDialog With {.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)}
            helpForm.Show()
            Exit Sub
        End If
        Try
            Dim app As Excel.Application = AddInHelpers._excelApp
            ' With no workbook open there is no ActiveSheet to read, so the method leaves before
            ' touching it.
            If AddInHelpers._excelApp.Workbooks.Count = 0 Then Exit Sub
            ' CType throws if the active sheet is not a worksheet; the Catch below reports that as
            ' a message.
            Dim sheet As Excel.Worksheet = CType(app.ActiveSheet, Excel.Worksheet)
            ' Only a selection whose TypeName equals resource string 1222 goes on; any other kind
            ' of selection ends the method silently.
            If TypeName(app.Selection) <> ResourceStrings.GetString(1222) Then Exit Sub
            If WsUsedRangeIsNothing(sheet) Then
                MsgBox(ResourceStrings.GetString(305574), MsgBoxStyle.Information, ResourceStrings.GetString(1270))
                Exit Sub
            End If
            ' The selection is narrowed by GetRangeHasData; a Nothing result means there is
            ' nothing to process, so the method exits without a prompt.
            Dim targetRange As Excel.Range = AddInHelpers.GetRangeHasData(CType(app.Selection, Excel.Range), 3)
            If targetRange Is Nothing Then Exit Sub
            ' The answer picks the mode for the whole loop: Yes cleans text cells and turns
            ' numeric text into numbers, No prefixes numeric values with resource string 59200,
            ' and Cancel exits before any cell changes.
            Dim answer As Integer = MsgBox(GetHelperItem(305610), MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, ResourceStrings.GetString(1270))
            If answer = vbCancel Then Exit Sub
            ' Screen updating is switched back on after the loop and also in the Catch, so a
            ' failure partway through does not leave Excel frozen.
            AddInHelpers._excelApp.ScreenUpdating = False
            SheetHelpers.RangeHelper.DelFilter(targetRange, 0)
            For Each cell As Excel.Range In targetRange
                value = cell.Value
                ' Each cell is read once into value, and that copy is transformed before anything
                ' is written back.
                If answer = vbYes Then
                    If TypeName(value) = GetHelperItem(12878) Then
                        ' Clean strips non-printable characters and Trim removes leading and
                        ' trailing spaces. For example, text " 12 " becomes "12", which IsNumeric
                        ' accepts, so the cell is rewritten as a Double instead of text.
                        value = AddInHelpers._excelApp.WorksheetFunction.Clean(CStr(value))
                        value = Trim(CStr(value))
                        If IsNumeric(value) Then
                            value = Replace(CStr(value), ResourceStrings.GetString(9746), "")
                            cell.Value = CDbl(value)
                        End If
                    Else
                        ' Writing the current value back through Formula replaces any formula with
                        ' its result and lets Excel re-parse the content as if it were typed.
                        cell.Formula = cell.Value
                    End If
                Else
                    If IsNumeric(value) Then
                        ' Numeric cells are rewritten as text that starts with resource string
                        ' 59200, followed by the number.
                        cell.Value = ResourceStrings.GetString(59200) & CStr(value)
                    Else
                        cell.Formula = cell.Value
                    End If
                End If
            Next
            app = Nothing
            AddInHelpers._excelApp.ScreenUpdating = True
            MsgBox(ResourceStrings.GetString(305704))
        Catch ex As Exception
            ' _excelApp is checked first because the failure may have come before the application
            ' was available.
            If AddInHelpers._excelApp IsNot Nothing Then
                AddInHelpers._excelApp.ScreenUpdating = True
            End If
            MsgBox(ex.Message, MsgBoxStyle.Information, ResourceStrings.GetString(1270))
        End Try
    End Sub

    Private Sub ShowFormForSender(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim helpForm As New MessageDialog
            helpForm.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)
            helpForm.Show()
            Exit Sub
        End If
        ' When the key guard is not triggered, the work is handed entirely to
        ' AddInHelpers.ProcessSelection.
        AddInHelpers.ProcessSelection()
    End Sub

    Private Sub ShowToolAction(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim helpForm As New MessageDialog
            helpForm.Tag = CallByName(sender, ResourceStrings.GetString(60378), CallType.Get)
            helpForm.Show()
            Exit Sub
        End If
        RunToolCommand()
    End Sub

    Private Sub AddFormWithChecks(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim helpForm As New MessageDialog
            helpForm.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)
            helpForm.Show()
            Exit Sub
        End If
        AddFormCommand()
    End Sub

    Private Sub ShowPrimaryForms(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim helpForm As New MessageDialog With {.Tag = CallByName(sender, ResourceStrings.GetString(60378), CallType.Get)}
            helpForm.Show()
            Exit Sub
        End If
        ' PreviewForm3 is shown modelessly, so this handler returns while the form stays open.
        Dim previewForm As New PreviewForm3
        previewForm.Tag = CallByName(sender, ResourceStrings.GetString(60378), CallType.Get)
        previewForm.Show()
    End Sub

    Private Sub ShowFormAndRegisterAction(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim helpForm As New MessageDialog With {.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)}
            helpForm.Show()
            Exit Sub
        End If
        Dim actionForm As New ActionForm With {.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)}
        actionForm.Show()
    End Sub

    Private Sub SyncCheckboxState(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim helpForm As New MessageDialog With {.Tag = CallByName(sender, ResourceStrings.GetString(60378), CallType.Get)}
            helpForm.Show()
            Exit Sub
        End If
        ' The toggle's label is switched to match its new Checked state before OptionForm opens.
        If MainToggleButton.Checked Then
            MainToggleButton.Label = ResourceStrings.GetString(305756)
        Else
            MainToggleButton.Label = GetHelperItem(224910)
        End If
        Dim optionForm As New OptionForm With {.Tag = CallByName(sender, ResourceStrings.GetString(60378), CallType.Get)}
        optionForm.Show()
    End Sub

    Private Sub ShowSettingsForm2(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim helpForm As New MessageDialog With {.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)}
            helpForm.Show()
            Exit Sub
        End If
        Dim settingsForm As New SettingsForm3
        settingsForm.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)
        settingsForm.Show()
    End Sub

    Private Sub ShowExportForm2(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim helpForm As New MessageDialog With {.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)}
            helpForm.Show()
            Exit Sub
        End If
        Dim exportForm As New ExportForm3
        exportForm.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)
        exportForm.Show()
    End Sub

    Private Sub ShowFilterForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim helpForm As New MessageDialog With {.Tag = CallByName(sender, ResourceStrings.GetString(60378), CallType.Get)}
            helpForm.Show()
            Exit Sub
        End If
        Dim filterForm As New FilterForm
        filterForm.Tag = CallByName(sender, ResourceStrings.GetString(60378), CallType.Get)
        filterForm.Show()
    End Sub

    Private Sub ShowVbaForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim helpForm As New MessageDialog With {.Tag = CallByName(sender, ResourceStrings.GetString(60378), CallType.Get)}
            helpForm.Show()
            Exit Sub
        End If
        ' An empty AddInHelpers.DisplayText blocks the VBA form: a modal ZCTIP is shown first, and
        ' the handler returns once it closes.
        If AddInHelpers.DisplayText = "" Then
            Dim tip As New ZCTIP
            tip.ShowDialog()
            Exit Sub
        End If
        If AddInHelpers.DisplayText = "" Then Exit Sub
        Dim vbaForm As New VbaForm With {.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)}
        vbaForm.Show()
    End Sub

    Private Sub ShowVbaPreviewForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim helpForm As New MessageDialog
            helpForm.Tag = CallByName(sender, ResourceStrings.GetString(60378), CallType.Get)
            helpForm.Show()
            Exit Sub
        End If
        ' Uses the same DisplayText gate as ShowVbaForm: the modal ZCTIP is shown instead of
        ' VbaPreviewForm while the text is empty.
        If AddInHelpers.DisplayText = "" Then
            Dim tip As New ZCTIP
            tip.ShowDialog()
            Exit Sub
        End If
        If AddInHelpers.DisplayText = "" Then Exit Sub
        Dim previewForm As New VbaPreviewForm With {.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)}
        previewForm.Show()
    End Sub

End Class
