''' <summary>
''' Ribbon click handlers that each open one form of the add-in, picking one of two paths from the
''' value that GetKeyState(17) returns. When that value is zero or more, the handler builds and
''' shows its own form, sometimes after first requiring an open workbook and a non-empty
''' RegisteredUser. When it is negative, every handler instead opens a MessageDialog whose Tag holds
''' a property of the sender, read by name. The state shared between handlers lives in
''' ExcelTools.ExcelHelper: the Excel application, the RegisteredUser string, and MainFormInstance,
''' which OnOpenDataFormClick replaces. Each form opens modelessly with Show, except the ZCTIP
''' prompt, which is shown modally.
''' </summary>
Public Class ExcelToolsRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    ''' <summary>
    ''' Sets the report caption from string id 6884 before showing it. OnRefreshItemsClick and
    ''' OnShowFormClick build the same ReportForm3 and differ only in the caption id and, for
    ''' OnShowFormClick, Frame2.
    ''' </summary>
    Private Sub OnOpenReportClick(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim Report As ReportForm3
        Dim Child As TagForm
        ' Every handler here uses the same split: a negative result goes to the MessageDialog
        ' branch, and zero or positive opens this handler's own form.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Report = New ReportForm3()
            Report.Text = StringLookup.GetString(6884)
            Report.Show()
        Else
            ' Child is declared as TagForm but is given a MessageDialog, so MessageDialog must be
            ' assignable to TagForm for this to compile.
            Child = New MessageDialog()
            ' CallByName does a late-bound property Get on the sender e, using the property name
            ' returned by string id 17908. If the sender has no such property, the run-time
            ' exception is not caught inside this handler.
            Child.Tag = CallByName(e, StringLookup.GetString(17908), CallType.Get)
            Child.Show()
        End If
    End Sub

    Private Sub OnRefreshItemsClick(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim Report As ReportForm3
        Dim Child As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Report = New ReportForm3()
            Report.Text = StringLookup.GetString(6922)
            Report.Show()
        Else
            Child = New MessageDialog()
            Child.Tag = CallByName(e, StringLookup.GetString(17908), CallType.Get)
            Child.Show()
        End If
    End Sub

    Private Sub OnShowFormClick(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim Report As ReportForm3
        Dim Child As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Report = New ReportForm3()
            Report.Text = StringLookup.GetString(6986)
            ' Frame2 is made visible before Show, so the form first appears with it already
            ' displayed.
            Report.Frame2.Visible = True
            Report.Show()
        Else
            Child = New MessageDialog()
            Child.Tag = CallByName(e, StringLookup.GetString(17908), CallType.Get)
            Child.Show()
        End If
    End Sub

    Private Sub OnOpenSettingsClick(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim Settings As GSTY
        Dim Child As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' GSTY is shown as constructed, with no caption or other property set here.
            Settings = New GSTY()
            Settings.Show()
        Else
            Child = New MessageDialog()
            Child.Tag = CallByName(e, StringLookup.GetString(17908), CallType.Get)
            Child.Show()
        End If
    End Sub

    Private Sub OnPromptTagClick(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim Shape As ShapeForm
        Dim Child As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' An empty RegisteredUser shows the modal ZCTIP prompt and then exits. ShapeForm does
            ' not open on this click even if the prompt sets a user, so a second click is needed.
            If ExcelTools.ExcelHelper.RegisteredUser = "" Then
                Dim Prompt As New ZCTIP()
                Prompt.ShowDialog()
                Exit Sub
            Else
                If ExcelTools.ExcelHelper.RegisteredUser = "" Then Exit Sub
            End If
            Shape = New ShapeForm()
            Shape.Show()
        Else
            Child = New MessageDialog()
            Child.Tag = CallByName(e, StringLookup.GetString(17908), CallType.Get)
            Child.Show()
        End If
    End Sub

    Private Sub OnSetTagClick(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim Chart As ChartForm
        Dim Child As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' ChartForm opens without a workbook or registration check.
            Chart = New ChartForm()
            Chart.Show()
        Else
            Child = New MessageDialog()
            Child.Tag = CallByName(e, StringLookup.GetString(17908), CallType.Get)
            Child.Show()
        End If
    End Sub

    Private Sub OnCheckWorkbookClick(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim Export As ExportForm4
        Dim Child As TagForm
        Dim Prompt As ZCTIP
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' The open-workbook check runs before the registration check. With no workbook open,
            ' the user sees the critical message and never the ZCTIP prompt.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox(StringLookup.GetString(18056), MsgBoxStyle.Critical, StringLookup.GetString(18102))
                Exit Sub
            End If
            If ExcelTools.ExcelHelper.RegisteredUser = "" Then
                Prompt = New ZCTIP()
                Prompt.ShowDialog()
                Exit Sub
            Else
                If ExcelTools.ExcelHelper.RegisteredUser = "" Then Exit Sub
            End If
            ' ExportForm4 is reached only when a workbook is open and RegisteredUser is non-empty.
            Export = New ExportForm4()
            Export.Show()
        Else
            Child = New MessageDialog()
            Child.Tag = CallByName(e, StringLookup.GetString(17908), CallType.Get)
            Child.Show()
        End If
    End Sub

    Private Sub OnDialogClick(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim Filter As FilterForm2
        Dim Child As TagForm
        Dim Prompt As ZCTIP
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' Same guard order as OnCheckWorkbookClick: first the workbook count, then the
            ' registration prompt, and only then FilterForm2.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox(StringLookup.GetString(18056), MsgBoxStyle.Critical, StringLookup.GetString(18102))
                Exit Sub
            End If
            If ExcelTools.ExcelHelper.RegisteredUser = "" Then
                Prompt = New ZCTIP()
                Prompt.ShowDialog()
                Exit Sub
            Else
                If ExcelTools.ExcelHelper.RegisteredUser = "" Then Exit Sub
            End If
            Filter = New FilterForm2()
            Filter.Show()
        Else
            Child = New MessageDialog()
            Child.Tag = CallByName(e, StringLookup.GetString(17908), CallType.Get)
            Child.Show()
        End If
    End Sub

    Private Sub OnDisplayTagClick(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim Preview As PreviewForm2
        Dim Child As TagForm
        Dim Prompt As ZCTIP
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' Unlike the export and filter handlers, this one checks only registration and not the
            ' workbook count, so PreviewForm2 can open with no workbook loaded.
            If ExcelTools.ExcelHelper.RegisteredUser = "" Then
                Prompt = New ZCTIP()
                Prompt.ShowDialog()
                Exit Sub
            Else
                If ExcelTools.ExcelHelper.RegisteredUser = "" Then Exit Sub
            End If
            Preview = New PreviewForm2()
            Preview.Show()
        Else
            Child = New MessageDialog()
            Child.Tag = CallByName(e, StringLookup.GetString(17908), CallType.Get)
            Child.Show()
        End If
    End Sub

    Private Sub OnOpenDataFormClick(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim Child As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' The Try covers the workbook count and all DataForm setup. Any exception raised there
            ' is shown as an information message with caption id 18102 and does not propagate. The
            ' MessageDialog branch is outside this Try.
            Try
                If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                    MsgBox(StringLookup.GetString(18056), MsgBoxStyle.Critical, StringLookup.GetString(18102))
                    Exit Sub
                End If

                ' Assigns a new DataForm to the shared MainFormInstance, replacing any reference
                ' held from an earlier click. The earlier form is then no longer reachable through
                ' this field.
                ExcelTools.ExcelHelper.MainFormInstance = New DataForm
                ExcelTools.ExcelHelper.MainFormInstance.Text = StringLookup.GetString(5266)
                ExcelTools.ExcelHelper.MainFormInstance.Label1.Text = StringLookup.GetString(18736)
                ' Text1 is hidden and Frame1, Frame4, Frame3 and Combo1 are shown, all before
                ' Show, so the form first appears in this layout.
                ExcelTools.ExcelHelper.MainFormInstance.Text1.Visible = False
                ExcelTools.ExcelHelper.MainFormInstance.Frame1.Visible = True
                ExcelTools.ExcelHelper.MainFormInstance.Frame4.Visible = True
                ExcelTools.ExcelHelper.MainFormInstance.Frame3.Visible = True
                ExcelTools.ExcelHelper.MainFormInstance.Combo1.Visible = True
                ' Selecting index 0 needs at least one item in Combo1. With an empty list, the
                ' setter throws, the Catch below reports the error, and Show is skipped.
                ExcelTools.ExcelHelper.MainFormInstance.Combo1.SelectedIndex = 0
                ExcelTools.ExcelHelper.MainFormInstance.Show()
            Catch x As Exception
                MsgBox(x.Message, MsgBoxStyle.Information, StringLookup.GetString(18102))
            End Try
        Else
            Child = New MessageDialog()
            Child.Tag = CallByName(e, StringLookup.GetString(17908), CallType.Get)
            Child.Show()
        End If
    End Sub

    Private Sub OnOpenPanelClick(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim Panel As PanelForm
        Dim Child As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Panel = New PanelForm()
            ' Hands this ribbon instance to the panel before it is shown, so the panel has its
            ' reference from the moment it appears.
            Panel.SetRibbon(Me)
            Panel.Show()
        Else
            Child = New MessageDialog()
            Child.Tag = CallByName(e, StringLookup.GetString(17908), CallType.Get)
            Child.Show()
        End If
    End Sub

    Private Sub OnSyncTagClick(ByVal e As System.Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim Sync As SyncForm
        Dim Child As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' SyncForm opens as constructed, with no workbook or registration check.
            Sync = New SyncForm()
            Sync.Show()
        Else
            Child = New MessageDialog()
            Child.Tag = CallByName(e, StringLookup.GetString(17908), CallType.Get)
            Child.Show()
        End If
    End Sub
End Class
