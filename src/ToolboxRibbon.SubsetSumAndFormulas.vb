' Ribbon click handlers, each branching on the sign of
' WorkbookHelpers.AddInHelpers.GetKeyState(17). When it is zero or positive the handler runs its
' action, mostly opening a modeless form; when negative it opens a MessageDialog instead, giving
' it a value read from the clicked control. The two formula handlers choose a formula string from
' the control's Tag, check the active workbook, write the formula into the active cell and then
' log it through SheetHelpers.Actions.Record.
Imports Microsoft.Office.Tools.Ribbon
Imports System.Drawing.Printing

Partial Public Class ToolboxRibbon
    Inherits RibbonBase

    Private Sub OnSubsetSumClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        ' The same test and MessageDialog fallback open every handler in this class, so a change
        ' to the condition has to be repeated in each of them.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim A As New SubsetSumForm
            A.Show()
        Else
            Dim B As New MessageDialog
            ' sender is typed as Object, so Tag is resolved late, at run time, from whatever
            ' ribbon control raised the event.
            B.Tag = sender.Tag
            B.Show()
        End If
    End Sub

    Private Sub OnShowPanelClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim A As New OptionsForm
            A.Show()
        Else
            Dim B As New MessageDialog
            B.Tag = sender.Tag
            B.Show()
        End If
    End Sub

    Private Sub OnShowWindowClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim A As New HelpForm2
            A.Show()
        Else
            Dim B As New MessageDialog
            B.Tag = sender.Tag
            B.Show()
        End If
    End Sub

    Private Sub OnPrinterCheckClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' The printer count is checked before registration, so with no printers installed the
            ' user gets the printer message even when unregistered.
            If PrinterSettings.InstalledPrinters.Count = 0 Then
                MsgBox("未发现打印机，请检查打印设置", MsgBoxStyle.Information, "EXCEL必备工具箱")
                Return
            End If
            ' An empty RegisteredUser shows ZCTIP modally and stops, so ReportForm opens only when
            ' the value is non-empty.
            If ExcelTools.ExcelHelper.RegisteredUser = "" Then
                Dim C As New ZCTIP
                C.ShowDialog()
                Return
            End If
            Dim A As New ReportForm
            A.Show()
        Else
            Dim B As New MessageDialog
            B.Tag = sender.Tag
            B.Show()
        End If
    End Sub

    Private Sub OnWorkbooksCheckClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        ' ZBTS is synced to ToggleState on every click before the key test, so it updates even
        ' when the dialog branch runs.
        If ExcelTools.ExcelHelper.ToggleState Then
            Me.ZBTS.Checked = True
        Else
            Me.ZBTS.Checked = False
        End If
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' With zero open workbooks a message is shown and WorkbookForm2 is never created.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox("请打开一个工作簿", MsgBoxStyle.Critical, "EXCEL必备工具箱")
                Return
            End If
            Dim A As New WorkbookForm2
            A.Show()
        Else
            Dim B As New MessageDialog
            B.Tag = sender.Tag
            B.Show()
        End If
    End Sub

    Private Sub OnShowDialogClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim A As New PanelForm
            A.Show()
        Else
            Dim B As New MessageDialog
            B.Tag = sender.Tag
            B.Show()
        End If
    End Sub

    Private Sub OnTagDocumentClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim GSKey As New TagForm
            ' Unlike the other handlers, the opened form itself receives the sender's Tag in the
            ' action branch.
            GSKey.Tag = sender.Tag
            GSKey.Show()
        Else
            Dim B As New MessageDialog
            ' The dialog's value comes from a late-bound property read by CallByName, with the
            ' property name taken from GetString(25044).
            B.Tag = CallByName(sender, Strings2.GetString(25044), CallType.Get)
            B.Show()
        End If
    End Sub

    '插入工式
    Private Sub OnWriteFormulaClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        Dim Select1 As String
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' Select1 starts empty. A Tag matching neither string leaves it empty, and the handler
            ' returns silently before any workbook check.
            Select1 = ""
            Dim TagValue As Object = sender.Tag
            If TagValue = Strings2.GetString(11684) Then
                Select1 = Strings2.GetString(25056)
            ElseIf TagValue = Strings2.GetString(11784) Then
                Select1 = Strings2.GetString(25314)
            End If
            If Select1 = "" Then Return
            If ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook Is Nothing Then
                MsgBox("请打开一个工作簿", MsgBoxStyle.Critical, "EXCEL必备工具箱")
                Return
            End If
            ' InStr returns 0 when the GetString(22894) text is absent from FullName, and the
            ' message treats that case as an unsaved workbook.
            If InStr(ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.FullName, Strings2.GetString(22894), CompareMethod.Binary) = 0 Then
                MsgBox("工作簿保存后才能查看已保存的公式", MsgBoxStyle.Information, "EXCEL必备工具箱")
                Return
            End If
            Dim ActiveCell As Microsoft.Office.Interop.Excel.Range = ExcelTools.ExcelHelper.ExcelApp.ActiveCell
            ActiveCell.Select()
            ' Assigning Formula replaces whatever the cell held, and no confirmation is asked.
            ActiveCell.Formula = Select1
            ' The action is recorded only after the formula has been written; every early return
            ' skips the record.
            SheetHelpers.Actions.Record(Strings2.GetString(25446))
        Else
            Dim B As New MessageDialog
            B.Tag = CallByName(sender, Strings2.GetString(25044), CallType.Get)
            B.Show()
        End If
    End Sub

    Private Sub OnApplyFormulaClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        Dim Select1 As String
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Select1 = ""
            Dim TagValue As Object = sender.Tag
            If TagValue = Strings2.GetString(11684) Then
                ' The first tag maps to the same formula as in OnWriteFormulaClick. Only the
                ' second tag differs: 25468 here against 25314 there.
                Select1 = Strings2.GetString(25056)
            ElseIf TagValue = Strings2.GetString(11784) Then
                Select1 = Strings2.GetString(25468)
            End If
            If Select1 = "" Then Return
            If ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook Is Nothing Then
                MsgBox("请打开一个工作簿", MsgBoxStyle.Critical, "EXCEL必备工具箱")
                Return
            End If
            If InStr(ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.FullName, Strings2.GetString(22894), CompareMethod.Binary) = 0 Then
                MsgBox("工作簿保存后才能查看已保存的公式", MsgBoxStyle.Information, "EXCEL必备工具箱")
                Return
            End If
            Dim ActiveCell As Microsoft.Office.Interop.Excel.Range = ExcelTools.ExcelHelper.ExcelApp.ActiveCell
            ActiveCell.Select()
            ActiveCell.Formula = Select1
            ' Uses the same record text as OnWriteFormulaClick, so both handlers log identical
            ' entries.
            SheetHelpers.Actions.Record(Strings2.GetString(25446))
        Else
            Dim B As New MessageDialog
            B.Tag = CallByName(sender, Strings2.GetString(25044), CallType.Get)
            B.Show()
        End If
    End Sub

End Class
