' Ribbon click handlers for ToolboxRibbon, most of which open one window each. Nearly every
' handler first calls GetKeyState(17); a negative result shows a MessageDialog whose Tag is set
' from e.CVkWnKdbk, and the handler stops there. The settings, export options and search handlers
' also require ExcelHelper.RegisteredUser to be non-empty and show ZCTIP otherwise. The search and
' main handlers refuse to run with no workbook open, and the main handler stores default names and
' calls RefreshWorkbookName instead of opening a form.
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ToolboxRibbon
    Inherits RibbonBase

    Private Sub OnOpenReportButtonClick(ByVal e As Object, ByVal m As RibbonControlEventArgs)
        Dim Frm As ProgressForm
        Dim Frm1 As WorkbookSelectForm
        ' The key-state check runs before every other test, so it takes priority over the
        ' registration and workbook checks in the handlers below.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Frm = New MessageDialog
            ' The sender e is typed as Object, so CVkWnKdbk is resolved by late binding at run
            ' time, and a sender without that member raises MissingMemberException.
            Frm.Tag = e.CVkWnKdbk
            Frm.Show()
            Exit Sub
        End If
        ' Each click creates a new form and opens it modelessly with Show, so the handler returns
        ' at once and repeated clicks open more windows instead of reusing one.
        Frm1 = New WorkbookSelectForm
        Frm1.Show()
    End Sub

    Private Sub OnTagReportButtonClick(ByVal e As Object, ByVal m As RibbonControlEventArgs)
        Dim Frm As ProgressForm
        Dim Frm1 As SummaryForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Frm = New MessageDialog
            Frm.Tag = e.CVkWnKdbk
            Frm.Show()
            Exit Sub
        End If
        Frm1 = New SummaryForm
        Frm1.Show()
    End Sub

    Private Sub OnOpenChartButtonClick(ByVal e As Object, ByVal m As RibbonControlEventArgs)
        Dim Frm As ProgressForm
        Dim Frm1 As ChartForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Frm = New MessageDialog
            Frm.Tag = e.CVkWnKdbk
            Frm.Show()
            Exit Sub
        End If
        Frm1 = New ChartForm
        Frm1.Show()
    End Sub

    Private Sub OnFormatSheetButtonClick(ByVal e As Object, ByVal m As RibbonControlEventArgs)
        Dim Frm As ProgressForm
        Dim Frm1 As FormatForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Frm = New MessageDialog
            Frm.Tag = e.CVkWnKdbk
            Frm.Show()
            Exit Sub
        End If
        Frm1 = New FormatForm
        Frm1.Show()
    End Sub

    Private Sub OnSettingsButtonClick(ByVal e As Object, ByVal m As RibbonControlEventArgs)
        Dim Frm As ProgressForm
        Dim Frm1 As SheetTools
        Dim LOU As ZCTIP

        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Frm = New MessageDialog
            Frm.Tag = e.CVkWnKdbk
            Frm.Show()
            Exit Sub
        End If

        ''激活账号输入
        If ExcelTools.ExcelHelper.RegisteredUser = "" Then
            ' ZCTIP is shown modally, but the handler exits after it closes even if RegisteredUser
            ' was filled in, so the user must click again to reach SheetTools.
            LOU = New ZCTIP
            LOU.ShowDialog()
            Exit Sub
        ElseIf ExcelTools.ExcelHelper.RegisteredUser = "" Then
            Exit Sub
        End If

        ' This is reached only when the key state is non-negative and RegisteredUser is non-empty.
        Frm1 = New SheetTools
        Frm1.Show()
    End Sub

    Private Sub OnExportOptionsButtonClick(ByVal e As Object, ByVal m As RibbonControlEventArgs)
        Dim Frm As ProgressForm
        Dim Frm1 As ExportOptionsForm
        Dim LOU As ZCTIP

        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Frm = New MessageDialog
            Frm.Tag = e.CVkWnKdbk
            Frm.Show()
            Exit Sub
        End If

        ''激活账号输入
        If ExcelTools.ExcelHelper.RegisteredUser = "" Then
            ' This uses the same registration gate as the settings button, and ExportOptionsForm
            ' opens only on a later click once RegisteredUser is set.
            LOU = New ZCTIP
            LOU.ShowDialog()
            Exit Sub
        ElseIf ExcelTools.ExcelHelper.RegisteredUser = "" Then
            Exit Sub
        End If

        Frm1 = New ExportOptionsForm
        Frm1.Show()
    End Sub

    Private Sub OnSearchButtonClick(ByVal e As Object, ByVal m As RibbonControlEventArgs)
        Dim Frm As ProgressForm
        Dim Frm1 As SearchForm
        Dim LOU As ZCTIP

        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Frm = New MessageDialog
            Frm.Tag = e.CVkWnKdbk
            Frm.Show()
            Exit Sub
        End If

        ' The workbook count is checked before registration, so with no workbook open the user
        ' sees only the critical message box and never the ZCTIP prompt.
        If AddInHost.ThisAddIn.Application.Workbooks.Count = 0 Then
            MsgBox("缺少文件，请打开或新建一个文件，然后再进行操作！", vbCritical, "缺少文档")
            Exit Sub
        End If

        ''激活账号输入
        If ExcelTools.ExcelHelper.RegisteredUser = "" Then
            LOU = New ZCTIP
            LOU.ShowDialog()
            Exit Sub
        ElseIf ExcelTools.ExcelHelper.RegisteredUser = "" Then
            Exit Sub
        End If

        Frm1 = New SearchForm
        Frm1.Show()
        Frm1.Show()
    End Sub

    Private Sub OnInputButtonClick(ByVal e As Object, ByVal m As RibbonControlEventArgs)
        Dim Frm As ProgressForm
        Dim Frm1 As InputForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Frm = New MessageDialog
            Frm.Tag = e.CVkWnKdbk
            Frm.Show()
            Exit Sub
        End If
        Frm1 = New InputForm
        Frm1.Show()
        ' Focus is requested after Show, because the form must be visible for Text1 to take the
        ' focus.
        Frm1.Text1.Focus()
    End Sub

    Private Sub OnFilterButtonClick(ByVal e As Object, ByVal m As RibbonControlEventArgs)
        Dim Frm As ProgressForm
        Dim Frm1 As FilterForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Frm = New MessageDialog
            Frm.Tag = e.CVkWnKdbk
            Frm.Show()
            Exit Sub
        End If
        Frm1 = New FilterForm
        Frm1.Show()
    End Sub

    Private Sub OnPrintButtonClick(ByVal e As Object, ByVal m As RibbonControlEventArgs)
        Dim Frm As ProgressForm
        Dim Frm1 As PrintForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Frm = New MessageDialog
            Frm.Tag = e.CVkWnKdbk
            Frm.Show()
            Exit Sub
        End If
        Frm1 = New PrintForm
        Frm1.Show()
    End Sub

    Private Sub OnAboutButtonClick(ByVal e As Object, ByVal m As RibbonControlEventArgs)
        ' This is the only handler without the key-state check, so AboutForm opens whatever the
        ' key state is.
        Dim Frm As New AboutForm
        Frm.Show()
    End Sub

    Private Sub OnColumnButtonClick(ByVal e As Object, ByVal m As RibbonControlEventArgs)
        Dim Frm As ProgressForm
        Dim Frm1 As ColumnForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Frm = New MessageDialog
            Frm.Tag = e.CVkWnKdbk
            Frm.Show()
            Exit Sub
        End If
        Frm1 = New ColumnForm
        Frm1.Show()
    End Sub

    Private Sub OnNoteButtonClick(ByVal e As Object, ByVal m As RibbonControlEventArgs)
        Dim Frm As ProgressForm
        Dim Frm1 As AboutForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Frm = New MessageDialog
            Frm.Tag = e.CVkWnKdbk
            Frm.Show()
            Exit Sub
        End If
        ' The note button opens the same AboutForm type as the about button, but only after the
        ' key-state check.
        Frm1 = New AboutForm
        Frm1.Show()
    End Sub

    Private Sub OnMainButtonClick(ByVal e As Object, ByVal m As RibbonControlEventArgs)

        Dim Frm As ProgressForm
        Dim Frm1 As String

        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Frm = New MessageDialog
            Frm.Tag = e.CVkWnKdbk
            Frm.Show()
            Exit Sub
        End If

        If AddInHost.ThisAddIn.Application.Workbooks.Count = 0 Then
            MsgBox("缺少文件，请打开或新建一个文件，然后再进行操作！", vbCritical, "缺少文档")
            Exit Sub
        End If

        ' ReadWorkbookValue returns Object, and DirectCast requires a String at run time. Nothing
        ' passes the cast and compares equal to "" in VB, so a missing value also falls back to
        ' 空文件名.
        Frm1 = DirectCast(ReadWorkbookValue("获取本工作薄文件名！"), String)
        If Frm1 = "" Then
            Frm1 = "空文件名"
        End If
        ' The value is written back even when it is unchanged, so an empty read is replaced by
        ' storing 空文件名.
        WriteWorkbookValue("获取本工作薄文件名！", Frm1)

        Frm1 = ""
        ' The workbook title goes through ExcelHelper.ReadSetting and WriteSetting instead of the
        ' workbook value calls, with the same empty-to-default rule using 未命名工作薄.
        Frm1 = ExcelTools.ExcelHelper.ReadSetting("请输入工作薄名称！如:账务表")
        If Frm1 = "" Then
            Frm1 = "未命名工作薄"
        End If
        ExcelTools.ExcelHelper.WriteSetting("请输入工作薄名称！如:账务表", Frm1)

        ' This is called only after both writes, and moving it earlier would run it before the
        ' defaults are stored.
        RefreshWorkbookName()
    End Sub
End Class
