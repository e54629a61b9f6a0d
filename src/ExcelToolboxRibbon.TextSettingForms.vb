' Ribbon click handlers that open tool forms or adjust two stored text settings. Each handler
' first checks GetKeyState(17); a negative result opens a MessageDialog carrying the clicked
' control's Tag and returns before the tool runs. Handlers that work on workbook data also refuse
' to run when Excel has no workbook open. One tool is further gated by a registration code and
' another by a VIP check. ApplyTextSetting and ResetTextSetting share one setting key: resetting
' writes it empty, so the next apply restores its default.
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Private Sub CBT_Click(sender As Object, e As RibbonControlEventArgs)
        ' Every handler starts with this guard. A negative GetKeyState(17) shows ContentForm in
        ' place of the tool and stops, so nothing below runs.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim tipForm As New MessageDialog
            tipForm.Tag = sender.Tag
            tipForm.Show()
            Exit Sub
        End If
        If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then '没有工作簿时
            MsgBox("            这是一个没有数据的空文件，不能操作！！！", vbCritical, "提示")
        Else
            ' With a workbook open, an empty RegistrationCode shows ZCTIP modally, blocking until
            ' it is closed; any other value opens SheetForm2 modelessly with the ribbon control's
            ' Tag, so the handler returns at once.
            If ExcelTools.ExcelHelper.RegistrationCode = "" Then
                Dim ZCTIPG到C As New ZCTIP
                ZCTIPG到C.ShowDialog()
            ElseIf ExcelTools.ExcelHelper.RegistrationCode <> "" Then
                Dim FZGLG到C1 As New SheetForm2
                FZGLG到C1.Tag = sender.Tag
                FZGLG到C1.Show()
                FZGLG到C1.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens TextEntryForm without a workbook check and then moves focus to its Text1 box; Focus
    ''' has to follow Show, because a control on a form that is not yet visible cannot take focus.
    ''' </summary>
    Private Sub OpenEditForm(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim tipForm As New MessageDialog
            tipForm.Tag = sender.Tag
            tipForm.Show()
            Exit Sub
        End If
        Dim GNQ As New TextEntryForm
        GNQ.Tag = sender.Tag
        GNQ.Show()
        GNQ.Text1.Focus()
    End Sub

    ''' <summary>
    ''' Opens TaggedPanel modelessly, handing it the clicked control's Tag; no workbook check is
    ''' made.
    ''' </summary>
    Private Sub ShowTaggedForm(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim tipForm As New MessageDialog
            tipForm.Tag = sender.Tag
            tipForm.Show()
            Exit Sub
        End If
        Dim GNQ As New TaggedPanel
        GNQ.Tag = sender.Tag
        GNQ.Show()
    End Sub

    ''' <summary>
    ''' Same pattern for ListForm: the Tag is passed on, and the form opens even when no workbook is
    ''' open.
    ''' </summary>
    Private Sub LBset_Click(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim tipForm As New MessageDialog
            tipForm.Tag = sender.Tag
            tipForm.Show()
            Exit Sub
        End If
        Dim GNQ As New ListForm
        GNQ.Tag = sender.Tag
        GNQ.Show()
    End Sub

    ''' <summary>
    ''' Bound to MBTY.Click through its Handles clause; there is no workbook check, so ConfigForm
    ''' opens even when Excel has no workbook.
    ''' </summary>
    Private Sub ShowConfigForm(sender As Object, e As RibbonControlEventArgs) Handles MBTY.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim tipForm As New MessageDialog
            tipForm.Tag = sender.Tag
            tipForm.Show()
            Exit Sub
        End If
        Dim GNQ As New ConfigForm
        GNQ.Tag = sender.Tag
        GNQ.Show()
    End Sub

    Private Sub ShowInfoPanel(sender As Object, e As RibbonControlEventArgs) Handles ButtonSeven.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim tipForm As New MessageDialog
            tipForm.Tag = sender.Tag
            tipForm.Show()
            Exit Sub
        End If
        ' IsVip is consulted only when RequiresVip is set; if it is required and not met, a
        ' message from the string lookup is shown and InfoPanel never opens.
        If ExcelTools.ExcelHelper.RequiresVip Then
            If Not ExcelTools.ExcelHelper.IsVip() Then
                MsgBox(StringResources.StringLookup.T6heubNnbQ4(281584), vbInformation, "提示")
                Exit Sub
            End If
        End If
        Dim GNQ As New InfoPanel
        GNQ.Tag = sender.Tag
        GNQ.Show()
    End Sub

    Private Sub ShowReportPanel(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim tipForm As New MessageDialog
            tipForm.Tag = sender.Tag
            tipForm.Show()
            Exit Sub
        End If
        Dim GNQ As New ReportForm2
        GNQ.Tag = sender.Tag
        GNQ.Show()
    End Sub

    Private Sub ApplyTextSetting(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim tipForm As New MessageDialog
            tipForm.Tag = sender.Tag
            tipForm.Show()
            Exit Sub
        End If
        If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then '没有工作簿时
            MsgBox("            这是一个没有数据的空文件，不能操作！！！", vbCritical, "提示")
            Exit Sub
        End If
        Dim f As String
        ' An empty result, whether never stored or cleared by ResetTextSetting, is replaced by a
        ' default from the string lookup and written back, so this key is not left empty after the
        ' method runs.
        f = ExcelTools.ExcelHelper.ReadSetting(StringResources.StringLookup.T6heubNnbQ4(228344))
        If f = "" Then
            f = StringResources.StringLookup.T6heubNnbQ4(256674)
        End If
        ExcelTools.ExcelHelper.WriteSetting(StringResources.StringLookup.T6heubNnbQ4(228344), f)
        f = ""
        ' Same fallback for "公式的字符": the literal "=""""" is the three-character text ="", an
        ' equals sign followed by two quotes, stored when nothing is saved yet.
        f = ExcelTools.ExcelHelper.ReadSetting("公式的字符")
        If f = "" Then
            f = "="""""
        End If
        ExcelTools.ExcelHelper.WriteSetting("公式的字符", f)
        ' Runs only after both settings have been written back.
        CbYWWb8w59CJiSh7vB.BtpSTmoK3QMHfF73v1.DAj3kCRuYH()
    End Sub

    Private Sub Filter02_zz_Click(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim tipForm As New MessageDialog
            tipForm.Tag = sender.Tag
            tipForm.Show()
            Exit Sub
        End If
        If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then '没有工作簿时
            MsgBox("            这是一个没有数据的空文件，不能操作！！！", vbCritical, "提示")
        Else
            ' Opens ReportForm2 as ShowReportPanel does, but only when a workbook is open and
            ' without copying sender.Tag to the form.
            Dim KCHG到C As New ReportForm2
            KCHG到C.Show()
        End If
    End Sub

    Private Sub ResetTextSetting(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim tipForm As New MessageDialog
            tipForm.Tag = sender.Tag
            tipForm.Show()
            Exit Sub
        End If
        If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then '没有工作簿时
            MsgBox("            这是一个没有数据的空文件，不能操作！！！", vbCritical, "提示")
            Exit Sub
        End If
        ' Clearing the key to empty means the next ApplyTextSetting falls back to its default
        ' rather than keeping the previous value.
        ExcelTools.ExcelHelper.WriteSetting(StringResources.StringLookup.T6heubNnbQ4(228344), "")
        ' Screen updating is switched back on before the follow-up call, which is the same one
        ' ApplyTextSetting ends with.
        ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
        CbYWWb8w59CJiSh7vB.BtpSTmoK3QMHfF73v1.DAj3kCRuYH()
    End Sub

    Private Sub ShowPromptForm(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim tipForm As New MessageDialog
            tipForm.Tag = sender.Tag
            tipForm.Show()
            Exit Sub
        End If
        ' PromptForm opens modelessly with the control's Tag and needs no workbook.
        Dim GNQ As New PromptForm
        GNQ.Tag = sender.Tag
        GNQ.Show()
    End Sub

    Private Sub ZJ_Click(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim tipForm As New MessageDialog
            tipForm.Tag = sender.Tag
            tipForm.Show()
            Exit Sub
        End If
        ' PreviewForm3 likewise opens without a workbook check, carrying the clicked control's
        ' Tag.
        Dim GNQ As New PreviewForm3
        GNQ.Tag = sender.Tag
        GNQ.Show()
    End Sub
End Class
