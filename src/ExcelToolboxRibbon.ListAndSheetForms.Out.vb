' Out of the build: the handlers of ExcelToolboxRibbon.LookupAndIcons.vb whose targets stand in no file under any name yet
' (README names each with what it waits for). They come back into ExcelToolboxRibbon.LookupAndIcons.vb once they compile.
Imports AppHost

''' <summary>
''' Each handler in this part follows one pattern. When WorkbookHelpers.AddInHelpers.GetKeyState(17)
''' returns zero or more, it opens its own tool window modelessly. Otherwise it opens a
''' MessageDialog. Either window gets the clicked control's Image in its Tag.
''' </summary>
Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase
    ''' <summary>
    ''' sender is typed Object, so sender.Image is bound late, at run time. A sender with no Image
    ''' member fails when the handler runs, not when it compiles.
    ''' </summary>
    Private Sub ReadTagAndRegister(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' Every handler in this part starts with the same key-state test. When you change one,
        ' keep the others in step.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim frm As New TagOnlyItem
            ' Tag is set to the control's Image, not its Tag, so whatever these forms read from
            ' Tag is that picture.
            frm.Tag = sender.Image
            ' Show is modeless, so the handler returns at once. Each click creates a new instance,
            ' so repeated clicks can leave several copies open.
            frm.Show()
        Else
            ' A negative key state lands here. The dialog gets the same Image in its Tag that the
            ' tool window would have received.
            Dim frm As New MessageDialog
            frm.Tag = sender.Image
            frm.Show()
        End If
    End Sub
    Private Sub ShowReportForm2(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim frm As New PageForm
            frm.Tag = sender.Image
            frm.Show()
        Else
            Dim frm As New MessageDialog
            frm.Tag = sender.Image
            frm.Show()
        End If
    End Sub
    Private Sub ShowSettingsDialog(sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim frm As New ToolForm
            frm.Tag = sender.Image
            frm.Show()
        Else
            Dim frm As New MessageDialog
            frm.Tag = sender.Image
            frm.Show()
        End If
    End Sub
    Private Sub ShowWorkbookForm(sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim frm As New ListForm
            frm.Tag = sender.Image
            frm.Show()
        Else
            Dim frm As New MessageDialog
            frm.Tag = sender.Image
            frm.Show()
        End If
    End Sub
    Private Sub ShowSummaryForm(sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim frm As New SearchForm
            frm.Tag = sender.Image
            frm.Show()
        Else
            Dim frm As New MessageDialog
            frm.Tag = sender.Image
            frm.Show()
        End If
    End Sub
    Private Sub ShowHelpForm(sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim frm As New MacroStorageItem
            frm.Tag = sender.Image
            frm.Show()
        Else
            Dim frm As New MessageDialog
            frm.Tag = sender.Image
            frm.Show()
        End If
    End Sub
    Private Sub ShowCompareForm(sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim frm As New NoteForm
            frm.Tag = sender.Image
            frm.Show()
        Else
            Dim frm As New MessageDialog
            frm.Tag = sender.Image
            frm.Show()
        End If
    End Sub
    ''' <summary>
    ''' This handler adds an open-workbook check to the pattern; ShowExportForm below repeats it.
    ''' </summary>
    Private Sub CheckWorkbooksOpen(sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' The check sits only inside the tool branch. With a negative key state, MessageDialog
            ' opens even when no workbook is open. With zero workbooks, an Information box (style
            ' 64) asks the user to choose an Excel file first, and the handler returns before
            ' TargetItem is created.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox("请先选择一个Excel文件！", 64, "提示")
                Return
            End If
            Dim frm As New TargetItem
            frm.Tag = sender.Image
            frm.Show()
        Else
            Dim frm As New MessageDialog
            frm.Tag = sender.Image
            frm.Show()
        End If
    End Sub
    Private Sub ShowExportForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' This is the same gate as in CheckWorkbooksOpen. ExportForm is created only when
            ' Excel has at least one workbook open.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox("请先选择一个Excel文件！", 64, "提示")
                Return
            End If
            Dim frm As New ExportForm
            frm.Tag = sender.Image
            frm.Show()
        Else
            Dim frm As New MessageDialog
            frm.Tag = sender.Image
            frm.Show()
        End If
    End Sub
    Private Sub ShowFilterForm(sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' GSTY is used as it stands. It gets the same Image tag and modeless Show as the other
            ' tool windows.
            Dim frm As New GSTY
            frm.Tag = sender.Image
            frm.Show()
        Else
            Dim frm As New MessageDialog
            frm.Tag = sender.Image
            frm.Show()
        End If
    End Sub
    Private Sub ShowImportForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' ReadVBA is opened like every other tool here: modeless, with the control's Image in
            ' its Tag.
            Dim frm As New ReadVBA
            frm.Tag = sender.Image
            frm.Show()
        Else
            Dim frm As New MessageDialog
            frm.Tag = sender.Image
            frm.Show()
        End If
    End Sub
    Private Sub ShowSheetForm(sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim frm As New SheetForm
            frm.Tag = sender.Image
            frm.Show()
        Else
            Dim frm As New MessageDialog
            frm.Tag = sender.Image
            frm.Show()
        End If
    End Sub
    Private Sub ShowNameListForm(sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim frm As New NameListForm
            frm.Tag = sender.Image
            frm.Show()
        Else
            Dim frm As New MessageDialog
            frm.Tag = sender.Image
            frm.Show()
        End If
    End Sub
End Class
