Imports System.IO
Imports Microsoft.Office.Tools.Ribbon
Imports ExcelTools
Imports Excel = Microsoft.Office.Interop.Excel

Partial Class ToolboxForm38
    Inherits System.Windows.Forms.Form

    Private RibbonContext As ExcelToolboxRibbon

    Private Sub RunFirstAction(sender As Object, e As EventArgs)
        YCribbon(sender, RibbonContext.YJ)
    End Sub

    Private Sub RunSecondAction(sender As Object, e As EventArgs)
        YCribbon(sender, RibbonContext.FZKCH)
    End Sub

    Private Sub RunThirdAction(sender As Object, e As EventArgs)
        YCribbon(sender, GetHbd(RibbonContext))
    End Sub

    Private Sub RunFourthAction(sender As Object, e As EventArgs)
        YCribbon(sender, RibbonContext.ZXBZ)
    End Sub

    Private Sub RunFifthAction(sender As Object, e As EventArgs)
        YCribbon(sender, RibbonContext.PJ)
    End Sub

    Private Sub RunSixthAction(sender As Object, e As EventArgs)
        YCribbon(sender, GetMb(RibbonContext))
    End Sub

    Private Sub RunSeventhAction(sender As Object, e As EventArgs)
        YCribbon(sender, GetQt(RibbonContext))
    End Sub

    Private Sub SetControlsChecked(sender As Object, e As EventArgs)
        Dim control As Object
        ' Only controls whose type name matches are set; the property is late-bound, so a name
        ' the control lacks fails at run time.
        For Each control In GrpXS.Controls
            If TypeName(control) = ResourceLoader.StringResources.GetString(503900) Then
                CallByName(control, ResourceLoader.StringResources.GetString(504546), CallType.Let, CheckState.Checked)
            End If
        Next
    End Sub

    Private Sub UpdateWindowCaption(sender As Object, e As EventArgs)
        Dim app As Excel.Application = ExcelHelper.ExcelApp
        If ConfirmCheckBox.CheckState = CheckState.Checked Then
            ExcelHelper.ShowMessage(ResourceLoader.StringResources.GetString(503920), ResourceLoader.StringResources.GetString(7694))
            ' Without an open workbook ActiveWindow and ActiveWorkbook have nothing to point
            ' at, so the caption is left alone.
            If app.Workbooks.Count > 0 Then
                app.ActiveWindow.Caption = app.ActiveWorkbook.FullName
            End If
        Else
            ExcelHelper.ShowMessage(CStr(GetResourceString(503920)), "")
            If GetWorkbookCount(app.Workbooks) > 0 Then
                app.ActiveWindow.Caption = app.ActiveWorkbook.Name
            End If
        End If
        app = Nothing
    End Sub

    Private Sub ConfirmAndClose(sender As Object, e As EventArgs)
        ' The question is asked only when SourceFolder is set; answering No keeps this dialog
        ' open.
        If ExcelHelper.SourceFolder <> "" Then
            If MsgBox(ResourceLoader.StringResources.GetString(504570), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, GetResourceString(3290)) = MsgBoxResult.No Then
                Return
            End If
        End If
        Dim registration As New RegistrationForm()
        ' Modal, so this form closes only after the registration dialog returns.
        registration.ShowDialog()
        Me.Close()
    End Sub

    Private Sub ProcessSheetEntries(sender As Object, e As EventArgs)
        If GetCheckBox16(Me).Checked Then
            WriteConfigValue(GetResourceString(503958), ResourceLoader.StringResources.GetString(7694))
        Else
            ExcelHelper.ShowMessage(ResourceLoader.StringResources.GetString(503958), ResourceLoader.StringResources.GetString(3142))
        End If
    End Sub

    Public Sub InitializeRibbonGroups()
        Dim item As Object
        For Each group As RibbonGroup In GetTab1(RibbonContext).Groups
            For Each item In group.Items
                ' Each pass invokes the named method on the cell one row below the active one,
                ' then writes the label into ActiveCell, always in column 1.
                CallByName(ExcelHelper.ExcelApp.Cells(ExcelHelper.ExcelApp.ActiveCell.Row + 1, 1), ResourceLoader.StringResources.GetString(158362), CallType.Method)
                ExcelHelper.ExcelApp.ActiveCell.Value = CallByName(item, CStr(GetResourceString(155178)), CallType.Get)
                ' Galleries and split buttons also list their own buttons, right after their
                ' own entry.
                If TypeName(item) = CStr(GetResourceString(151650)) Then
                    FillGallery(CType(item, RibbonGallery))
                End If
                If TypeName(item) = CStr(GetResourceString(151688)) Then
                    hqsubSplit(CType(item, RibbonSplitButton))
                End If
            Next
        Next
    End Sub

    Public Sub FillGallery(XX As RibbonGallery)
        Dim button As Object
        For Each button In XX.Buttons
            CallByName(ExcelHelper.ExcelApp.Cells(ExcelHelper.ExcelApp.ActiveCell.Row + 1, 1), CStr(GetResourceString(158362)), CallType.Method)
            ExcelHelper.ExcelApp.ActiveCell.Value = CallByName(button, ResourceLoader.StringResources.GetString(155178), CallType.Get)
        Next
    End Sub

    Private Sub OnRibbonLoad(sender As Object, e As EventArgs)
        InitializeRibbonGroups()
    End Sub

    Private Sub OnLinkLabelClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Dim folder As String
        Dim firstFile As String
        Dim secondFile As String
        Try
            ' Both values are read before the confirmation and the registry wipe, so they can
            ' be written back once the key tree is gone.
            Dim savedText As String = ExcelHelper.GetLocalizedText(CStr(GetResourceString(400864)))
            Dim savedValue As String = CStr(LookupValue(GetResourceString(327812)))
            If MsgBox(ResourceLoader.StringResources.GetString(504862), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, GetResourceString(3290)) = MsgBoxResult.No Then
                Return
            End If
            ' Passing False means a missing key raises no error, so a second reset still goes
            ' on to the files.
            My.Computer.Registry.CurrentUser.DeleteSubKeyTree(ResourceLoader.StringResources.GetString(458424), False)
            If savedText <> "" Then
                ExcelHelper.ShowMessage(CStr(GetResourceString(400864)), savedText)
            End If
            If savedValue <> "" Then
                WriteConfigValue(ResourceLoader.StringResources.GetString(327812), savedValue)
            End If
            MsgBox(ResourceLoader.StringResources.GetString(504974), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
            folder = CStr(GetFolderPathOf(Environment.SpecialFolder.UserProfile))
            firstFile = WorkbookHelpers.AddInHelpers.ResolvePath(CStr(GetResourceString(505038)))
            secondFile = WorkbookHelpers.AddInHelpers.ResolvePath(CStr(GetResourceString(505090)))
            ' The separator is added only when missing, so the path never gets it doubled.
            If Not folder.EndsWith(ResourceLoader.StringResources.GetString(17706)) Then
                folder = folder & ResourceLoader.StringResources.GetString(17706)
            End If
            folder = folder & WorkbookHelpers.AddInHelpers.ResolvePath(ResourceLoader.StringResources.GetString(400828))
            If File.Exists(folder & firstFile) Then
                File.Delete(folder & firstFile)
            End If
            If File.Exists(folder & secondFile) Then
                File.Delete(folder & secondFile)
            End If
            ' Cleared only after both deletions succeed; any exception earlier jumps to
            ' HandleError and skips this and RunSbdTask.
            ExcelHelper.SourceFolder = ""
            RunSbdTask()
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub WarnIfUnchecked(sender As Object, e As EventArgs)
        If Not chkKCX.Checked Then
            WriteConfigValue(ResourceLoader.StringResources.GetString(327310), GetResourceString(3142))
            Return
        End If
        ExcelHelper.ShowMessage(CStr(GetResourceString(327310)), ResourceLoader.StringResources.GetString(7694))
    End Sub

    Private Sub OnNoOpClick(sender As Object, e As EventArgs)
    End Sub

    Private Sub UpdateConfiguration(sender As Object, e As EventArgs)
        If CheckBox18.Checked Then
            ExcelHelper.ShowMessage(ResourceLoader.StringResources.GetString(326328), CStr(GetResourceString(7694)))
        Else
            ExcelHelper.ShowMessage(CStr(GetResourceString(326328)), CStr(GetResourceString(3142)))
        End If
        ' The option is stored first, so a dirty state keeps the saved choice but leaves
        ' shortcuts untouched.
        If ExcelHelper.IsDirty Then
            Return
        End If
        ' Shortcuts are always unregistered before registering, so saving twice never
        ' registers them twice; unchecked leaves them all off.
        ShortcutTasks.UnregisterShortcuts()
        If GetCheckBox18(Me).Checked Then
            ShortcutTasks.RegisterShortcuts()
        End If
    End Sub

    Private Sub WriteComboBoxSelection(sender As Object, e As EventArgs)
        ' Stores the text, not the index, so typed text is kept and no selection stores an
        ' empty string.
        ExcelHelper.ShowMessage(ResourceLoader.StringResources.GetString(317022), ComboBox1.Text)
    End Sub
End Class
