' Ribbon click handlers that each open a form, show a message or prepare registry settings for the
' clicked ribbon control. Every handler first checks AddInHelpers.GetKeyState(17); when the result
' is negative it shows a MessageDialog carrying the clicked control's Tag and stops. Several
' handlers then require at least one open workbook. RunWorkbookAction and ShowFormOnCondition add
' further checks before opening their forms. SaveSheetText and RefreshWorkbook both end in
' CountNumFastWkb: the first makes sure two stored values are non-empty, and the second blanks one
' of them.
Imports EXCEL必备工具箱.GlobalVariable
Imports EXCEL必备工具箱.FuntionHelper
Imports System.Windows.Forms
Imports WorkbookHelpers

Partial Public Class ToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    ''' <summary>
    ''' The checks run in order: key state, then open-workbook count, then DisplayText, so
    ''' SelectionForm opens only when all three pass.
    ''' </summary>
    Private Sub RunWorkbookAction(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim n As New MessageDialog()
            ' The dialog receives the sender's Tag, which links it to the ribbon control that was
            ' clicked.
            n.Tag = sender.Tag
            n.Show()
            Return
        End If
        ' With zero workbooks open, the handler shows an error box and opens nothing.
        If AddInHelpers._excelApp.Workbooks.Count = 0 Then
            MsgBox("请使用至少一个工作簿进行操作", vbCritical, "魔表错误")
            Return
        End If
        ' ShowDialog blocks until ZCTIP closes, and the handler then returns instead of going on
        ' to SelectionForm.
        If AddInHelpers.DisplayText = "" Then
            Dim f As New ZCTIP
            f.ShowDialog()
            Return
        End If
        Dim t = New SelectionForm()
        t.Tag = sender.Tag
        t.Show()
        t.Show()
    End Sub

    Private Sub ProcessTextInput(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim f As New MessageDialog()
            f.Tag = sender.Tag
            f.Show()
            Return
        End If
        Dim T As TextInputForm = New TextInputForm
        T.Tag = sender.Tag
        T.Show()
        ' Focus comes after Show because a control on a form that is not yet visible cannot take
        ' focus, so the cursor starts in Text1 only in this order.
        T.Text1.Focus()
    End Sub

    Private Sub OpenFormWithTag(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim f As New MessageDialog()
            f.Tag = sender.Tag
            f.Show()
            Return
        End If
        Dim tF As New ConfigForm()
        tF.Tag = sender.Tag
        tF.Show()
    End Sub

    Private Sub ShowTaggedForm(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim f As New MessageDialog()
            f.Tag = sender.Tag
            f.Show()
            Return
        End If
        Dim tF As New OptionsForm()
        tF.Tag = sender.Tag
        tF.Show()
    End Sub

    Private Sub CreateTaggedControls(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim f As New MessageDialog()
            f.Tag = sender.Tag
            f.Show()
            Return
        End If
        Dim tF As New ToolForm()
        tF.Tag = sender.Tag
        tF.Show()
    End Sub

    Private Sub ShowFormOnCondition(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim f As New MessageDialog()
            f.Tag = sender.Tag
            f.Show()
            Return
        End If
        ' OrElse short-circuits, so CheckUnlocked is called only when SkipCheck is True. InfoForm
        ' opens when SkipCheck is False or CheckUnlocked returns True; otherwise a locked-file
        ' message is shown.
        If Not AddInHelpers.SkipCheck OrElse AddInHelpers.CheckUnlocked() Then
            Dim tF As New InfoForm()
            tF.Tag = sender.Tag
            tF.Show()
        Else
            MsgBox("文件已锁定，无法使用本功能", vbOKOnly + vbInformation, "魔表错误")
            Return
        End If
    End Sub

    Private Sub ShowMainForms(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim f As New MessageDialog()
            f.Tag = sender.Tag
            f.Show()
            Return
        End If
        Dim tF As New PreviewForm2()
        tF.Tag = sender.Tag
        tF.Show()
    End Sub

    Private Sub SaveSheetText(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' u holds each of the two settings in turn.
        Dim u As String
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim f As New MessageDialog()
            f.Tag = sender.Tag
            f.Show()
            Return
        End If
        If AddInHelpers._excelApp.Workbooks.Count = 0 Then
            MsgBox("请使用至少一个工作簿进行操作", vbCritical, "魔表错误")
            Exit Sub
        End If
        ' The setting is read, replaced by a resource default when empty, and written back, so the
        ' stored value is non-empty afterwards; an empty stored value ends up persisted as the
        ' default string.
        u = AddInHelpers.ReadRegistryValue(ResourceStrings.GetString(218754))
        If u = "" Then
            u = ResourceStrings.GetString(246826)
        End If
        AddInHelpers.WriteRegistryValue(ResourceStrings.GetString(218754), u)
        ' The second setting follows the same read, default and write steps with its own key and
        ' default.
        u = AddInHelpers.ReadRegistryValue(ResourceStrings.GetString(246382))
        If u = "" Then
            u = ResourceStrings.GetString(246404)
        End If
        AddInHelpers.WriteRegistryValue(ResourceStrings.GetString(246382), u)
        ' CountNumFastWkb runs only after both settings have been written.
        CountNumFastWkb()
    End Sub

    Private Sub ShowPreviewForms(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim f As New MessageDialog()
            f.Tag = sender.Tag
            f.Show()
            Return
        End If
        If AddInHelpers._excelApp.Workbooks.Count = 0 Then
            MsgBox("请使用至少一个工作簿进行操作", vbCritical, "魔表错误")
            Return
        End If
        ' Unlike ShowMainForms, this opens PreviewForm2 without the sender's Tag and only when a
        ' workbook is open.
        Dim tF As New PreviewForm2()
        tF.Show()
    End Sub

    Private Sub RefreshWorkbook(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim f As New MessageDialog()
            f.Tag = sender.Tag
            f.Show()
            Return
        End If
        If AddInHelpers._excelApp.Workbooks.Count = 0 Then
            MsgBox("请使用至少一个工作簿进行操作", vbCritical, "魔表错误")
            Return
        End If
        ' The value that SaveSheetText fills with a default is blanked here, and screen updating
        ' is turned on before CountNumFastWkb runs.
        AddInHelpers.WriteRegistryValue(ResourceStrings.GetString(218754), "")
        AddInHelpers._excelApp.ScreenUpdating = True
        CountNumFastWkb()
    End Sub

    Private Sub ShowDetailForm(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim f As New MessageDialog()
            f.Tag = sender.Tag
            f.Show()
            Return
        End If
        ' Like the other single-form handlers, this tags the new form with the clicked control and
        ' shows it modelessly.
        Dim T As ExportForm2 = New ExportForm2
        T.Tag = sender.Tag
        T.Show()
    End Sub

    Private Sub ShowMailSetup(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim f As New MessageDialog()
            f.Tag = sender.Tag
            f.Show()
            Return
        End If
        Dim ft As MailSetup = New MailSetup()
        ft.Tag = sender.Tag
        ft.Show()
    End Sub

    Private Sub ShowHelpForm(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim f As New MessageDialog()
            f.Tag = sender.Tag
            f.Show()
            Return
        End If
        ' A new HelpForm instance is created on each click, and nothing checks for an open one, so
        ' repeated clicks open several.
        Dim taskF As New HelpForm()
        taskF.Tag = sender.Tag
        taskF.Show()
    End Sub

End Class
