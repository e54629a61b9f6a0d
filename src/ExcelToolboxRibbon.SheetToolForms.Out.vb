' Out of the build: the handlers of ExcelToolboxRibbon.RibbonIcons.vb whose targets stand in no file under any name yet
' (README names each with what it waits for). They come back into ExcelToolboxRibbon.RibbonIcons.vb once they compile.
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon
    Inherits RibbonBase
    ''' <summary>
    ''' Every handler here chooses by GetKeyState(17): non-negative opens the handler's form,
    ''' negative opens MessageDialog. Both get sender.Tag, which binds late because sender is typed
    ''' Object.
    ''' </summary>
    Private Sub ZWP_Click(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim WD As New FilterForm2
            WD.Tag = sender.Tag
            WD.Show()
        Else
            Dim ZWSCDBGS2OPFGS As New MessageDialog
            ZWSCDBGS2OPFGS.Tag = sender.Tag
            ZWSCDBGS2OPFGS.Show()
        End If
    End Sub
    Private Sub GSG_Click(sender As Object, e As RibbonControlEventArgs)
        ' The Try covers the whole handler, so any failure from the sheet access or the form ends
        ' in ExcelHelper.MsgErr instead of leaving the click.
        Try
            If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
                If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count <> 0 Then
                    Dim ZWSCDBGS2OPFGS2023 As New RangeForm2
                    ' ActiveSheet is converted to Worksheet here. When the active sheet is another
                    ' kind, such as a chart sheet, the conversion throws and the Catch takes over.
                    Dim 行 As Microsoft.Office.Interop.Excel.Worksheet = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
                    ' The spinner's Maximum is set to the sheet's column count before Show. On a
                    ' 16,384-column sheet, for example, the user can choose values up to 16384.
                    CType(ZWSCDBGS2OPFGS2023.NumericUpDown1, System.Windows.Forms.NumericUpDown).Maximum = 行.Columns.Count
                    ZWSCDBGS2OPFGS2023.Tag = sender.Tag
                    ZWSCDBGS2OPFGS2023.Show()
                Else
                    ' With no workbook open, RangeForm2 is never created and an information box is
                    ' shown instead.
                    MsgBox("无工作簿无法编辑", MsgBoxStyle.Information, "示例科技")
                    Exit Sub
                End If
            Else
                Dim ZWSCDBGS2OPFGS As New MessageDialog
                ZWSCDBGS2OPFGS.Tag = sender.Tag
                ZWSCDBGS2OPFGS.Show()
            End If
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
    Private Sub lsz_Click(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim WD As New SheetForm
            WD.Tag = sender.Tag
            WD.Show()
        Else
            Dim WD As New MessageDialog
            WD.Tag = sender.Tag
            WD.Show()
        End If
    End Sub
    Private Sub ColumnButton_Click(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim WD As New ColumnForm
            WD.Tag = sender.Tag
            WD.Show()
        Else
            Dim WD As New MessageDialog
            WD.Tag = sender.Tag
            WD.Show()
        End If
    End Sub
    ''' <summary>
    ''' ProgressForm2 is the class ShowProgressForm opens, but this path makes no RegisteredUser
    ''' check first.
    ''' </summary>
    Private Sub ProgressButton_Click(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim WD As New ProgressForm2
            WD.Tag = sender.Tag
            WD.Show()
        Else
            Dim WD As New MessageDialog
            WD.Tag = sender.Tag
            WD.Show()
        End If
    End Sub
    Private Sub ResultButton_Click(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim WD As New ResultForm2
            WD.Tag = sender.Tag
            WD.Show()
        Else
            Dim WD As New MessageDialog
            WD.Tag = sender.Tag
            WD.Show()
        End If
    End Sub
    ''' <summary>
    ''' ConfigForm2 gets only the Tag. OnInfoButtonClick's ConfigForm3 is also handed this ribbon
    ''' through Instance(Me).
    ''' </summary>
    Private Sub ConfigButton_Click(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim WD As New ConfigForm2
            WD.Tag = sender.Tag
            WD.Show()
        Else
            Dim WD As New MessageDialog
            WD.Tag = sender.Tag
            WD.Show()
        End If
    End Sub
    Private Sub sczd_Click(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' LogForm2 likewise needs at least one open workbook. The Ctrl branch skips this check
            ' and shows MessageDialog regardless.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count <> 0 Then
                Dim WD As New LogForm2
                WD.Tag = sender.Tag
                WD.Show()
            Else
                MsgBox("无工作簿无法编辑", MsgBoxStyle.Information, "示例科技")
                Exit Sub
            End If
        Else
            Dim ZWSCDBGS2OPFGS As New MessageDialog
            ZWSCDBGS2OPFGS.Tag = sender.Tag
            ZWSCDBGS2OPFGS.Show()
        End If
    End Sub
    Private Sub ImportSheet_Click(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' ReportForm opens only when PrinterSettings.InstalledPrinters lists at least one
            ' printer. With none installed, the information box is shown and no form is created.
            If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count <> 0 Then
                Dim WD As New ReportForm
                WD.Tag = sender.Tag
                WD.Show()
            Else
                MsgBox("无工作表无法复制", MsgBoxStyle.Information, "示例科技")
                Exit Sub
            End If
        Else
            Dim WD As New MessageDialog
            WD.Tag = sender.Tag
            WD.Show()
        End If
    End Sub
    Private Sub GSTYButton_Click(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim WD As New GSTY
            WD.Tag = sender.Tag
            WD.Show()
        Else
            Dim WD As New MessageDialog
            WD.Tag = sender.Tag
            WD.Show()
        End If
    End Sub
    Private Sub ReadVBAButton_Click(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim WD As New ReadVBA
            WD.Tag = sender.Tag
            WD.Show()
        Else
            Dim WD As New MessageDialog
            WD.Tag = sender.Tag
            WD.Show()
        End If
    End Sub
    ''' <summary>
    ''' ExportForm2 here differs from the ExportForm3 that OpenExportFormFromSender opens.
    ''' </summary>
    Private Sub ExportButton_Click(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim WD As New ExportForm2
            WD.Tag = sender.Tag
            WD.Show()
        Else
            Dim WD As New MessageDialog
            WD.Tag = sender.Tag
            WD.Show()
        End If
    End Sub
    Private Sub TableButton_Click(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim WD As New TableForm
            WD.Tag = sender.Tag
            WD.Show()
        Else
            Dim WD As New MessageDialog
            WD.Tag = sender.Tag
            WD.Show()
        End If
    End Sub
    ''' <summary>
    ''' Each click builds a new TaskForm shown modelessly, so earlier windows stay open beside it.
    ''' </summary>
    Private Sub TaskButton_Click(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim WD As New TaskForm
            WD.Tag = sender.Tag
            WD.Show()
        Else
            Dim WD As New MessageDialog
            WD.Tag = sender.Tag
            WD.Show()
        End If
    End Sub
End Class
