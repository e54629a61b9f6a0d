' Ribbon click handlers that open the add-in's forms, plus a helper that finds a gallery button's
' index by name. Each form-opening handler first checks GetKeyState(17): on a non-negative result
' it shows its own form; otherwise it shows a MessageDialog whose Tag holds a property of the
' clicked control, read by name through CallByName.
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ToolboxRibbon
    Inherits RibbonBase

    Friend WithEvents 公式助手__多列转单列 As RibbonButton
    Friend WithEvents 公式助手__只对可见值求和 As RibbonButton
    Friend WithEvents 公式助手__身份证号15位升18位 As RibbonButton
    Friend WithEvents VBAdm As RibbonButton

    '在库中按名称查找按钮的位置，找不到返回-1
    Public Function POS(ByVal RG As RibbonGallery, ByVal Name As String) As Integer
        ' Preset to -1, so an empty gallery or an unmatched name returns -1; the loop exits at the
        ' first match, so for buttons named A, B, B a search for B gives 1.
        POS = -1
        For P0S As Integer = 0 To RG.Buttons.Count - 1
            If Name = RG.Buttons(P0S).Name Then
                POS = P0S
                Exit For
            End If
        Next
    End Function

    Private Sub OpenToolForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        Dim MyForm As OptionsForm2
        Dim Progress As ProgressForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            MyForm = New OptionsForm2
            ' Tag hands this ribbon instance to OptionsForm2.
            MyForm.Tag = Me
            MyForm.Show()
        Else
            Progress = New MessageDialog
            ' The property name comes from Strings2 at run time; its value on sender becomes the
            ' dialog's Tag.
            Progress.Tag = CallByName(sender, Strings2.GetString(17908), CallType.Get)
            Progress.Show()
        End If
    End Sub

    Private Sub LaunchExternalTool(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        ' Wait is False, so the handler returns at once instead of blocking on the launched
        ' process.
        Shell(Strings2.GetString(17922), AppWinStyle.MinimizedFocus, False, -1)
    End Sub

    Private Sub ShowProgressForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        Dim Progress As ProgressForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim MyForm As New ProgressForm
            MyForm.Show()
        Else
            Progress = New MessageDialog
            Progress.Tag = CallByName(sender, Strings2.GetString(17908), CallType.Get)
            Progress.Show()
        End If
    End Sub

    Private Sub ShowAboutOrForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        Dim AboutForm As About
        Dim Progress As ProgressForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            AboutForm = New About
            AboutForm.Show()
        Else
            Progress = New MessageDialog
            Progress.Tag = CallByName(sender, Strings2.GetString(17908), CallType.Get)
            Progress.Show()
        End If
    End Sub

    Private Sub ShowSettingsDialog(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        Dim Help As HelpForm
        Dim Progress As ProgressForm
        Dim Tip As ZCTIP
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' An empty registered user shows ZCTIP modally; any other value opens HelpForm without
            ' blocking.
            If ExcelTools.ExcelHelper.RegisteredUser = "" Then
                Tip = New ZCTIP
                Tip.ShowDialog()
            ElseIf ExcelTools.ExcelHelper.RegisteredUser <> "" Then
                Help = New HelpForm
                Help.Show()
            End If
        Else
            Progress = New MessageDialog
            Progress.Tag = CallByName(sender, Strings2.GetString(17908), CallType.Get)
            Progress.Show()
        End If
    End Sub

End Class
