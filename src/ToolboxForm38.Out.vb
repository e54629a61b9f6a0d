' Out of the build: the members of ToolboxForm38 (综合设置) whose targets stand in no file under any name:
' ribbon controls ExcelToolboxRibbon lacks (grpQT, FZKCH, HBD, ZXBZ, PJ, MB, QT), SplitItemsForm, ShortcutTasks,
' UpdateSettings, hqsubSplit, ExcelHelper.ApplySettings/SetState/ApplyFlag/RunSheetTask/RunSbdTask, Startup
' (README names them). They go back to their files once those exist.
Imports System.IO
Imports Microsoft.Office.Tools.Ribbon
Imports ExcelTools
Imports Excel = Microsoft.Office.Interop.Excel

Partial Class ToolboxForm38

    ' from ToolboxForm38.RibbonGroups.vb
    Private Sub OnQtGroupToggled(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Hands YCribbon the clicked sender and the ribbon's grpQT first, then sets the enabled
        ' state from CheckBox10: when unticked it enables grpQT, and when ticked it disables
        ' whatever GetQtTarget returns for this form.
        YCribbon(sender, _rb1.grpQT)
        If CheckBox10.Checked = False Then
            grpQT.Enabled = True
        Else
            GetQtTarget(Me).Enabled = False
        End If
    End Sub

    ' from ToolboxForm38.Actions.vb
    Private Sub RunSecondAction(sender As Object, e As EventArgs)
        ' Each RunNthAction handler follows one pattern: YCribbon gets the sender and one ribbon
        ' member, read from _rb1 either directly or through the shared getters below.
        YCribbon(sender, _rb1.FZKCH)
    End Sub

    Private Sub RunThirdAction(sender As Object, e As EventArgs)
        ' GetHbd casts _rb1 to ExcelToolboxRibbon before reading HBD, so the call throws if _rb1
        ' is any other type.
        YCribbon(sender, GetHbd(_rb1))
    End Sub

    Private Sub RunFourthAction(sender As Object, e As EventArgs)
        YCribbon(sender, _rb1.ZXBZ)
    End Sub

    Private Sub RunFifthAction(sender As Object, e As EventArgs)
        YCribbon(sender, _rb1.PJ)
    End Sub

    Private Sub RunSixthAction(sender As Object, e As EventArgs)
        YCribbon(sender, GetMb(_rb1))
    End Sub

    Private Sub RunSeventhAction(sender As Object, e As EventArgs)
        YCribbon(sender, GetQt(_rb1))
    End Sub

    ''' <summary>
    ''' Walks every item of every group on GetTab1(_rb1). For each item it calls, by name, a method
    ''' taken from a resource string on column A of the row below the active cell. It then writes a
    ''' property of the item, also read by name, into whichever cell is active after that call.
    ''' </summary>
    Public Sub InitializeRibbonGroups()
        Dim item As Object
        For Each group As RibbonGroup In GetTab1(_rb1).Groups
            For Each item In group.Items
                CallByName(ExcelHelper.ExcelApp.Cells(ExcelHelper.ExcelApp.ActiveCell.Row + 1, 1), ResourceLoader.StringResources.GetString(158362), CallType.Method)
                ExcelHelper.ExcelApp.ActiveCell.Value = CallByName(item, CStr(GetResourceString(155178)), CallType.Get)
                ' The two type checks are separate Ifs, not ElseIf. A gallery also gets its
                ' buttons written, and a split button goes to hqsubSplit. An item matching neither
                ' type name gets only its own line.
                If TypeName(item) = CStr(GetResourceString(151650)) Then
                    FillGallery(CType(item, RibbonGallery))
                End If
                If TypeName(item) = CStr(GetResourceString(151688)) Then
                    hqsubSplit(CType(item, RibbonSplitButton))
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Repeats the same two by-name steps for each button, so the buttons follow the gallery's own
    ''' line. A gallery with no buttons adds nothing.
    ''' </summary>
    Public Sub FillGallery(XX As RibbonGallery)
        Dim button As Object
        For Each button In XX.Buttons
            CallByName(ExcelHelper.ExcelApp.Cells(ExcelHelper.ExcelApp.ActiveCell.Row + 1, 1), CStr(GetResourceString(158362)), CallType.Method)
            ExcelHelper.ExcelApp.ActiveCell.Value = CallByName(button, ResourceLoader.StringResources.GetString(155178), CallType.Get)
        Next
    End Sub

    Private Sub OnRibbonLoad(sender As Object, e As EventArgs)
        ' Loading the ribbon runs the whole listing once.
        InitializeRibbonGroups()
    End Sub

    Private Sub OnLinkLabelClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Dim folder As String
        Dim firstFile As String
        Dim secondFile As String
        Try
            ' Both values are read before the subkey tree is removed, so they can be written back
            ' afterwards.
            Dim savedText As String = ExcelHelper.ReadSetting(CStr(GetResourceString(400864)))
            Dim savedValue As String = CStr(LookupValue(GetResourceString(327812)))
            ' DefaultButton2 makes No the default answer. Answering No returns before anything is
            ' deleted.
            If MsgBox(ResourceLoader.StringResources.GetString(504862), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, GetResourceString(3290)) = MsgBoxResult.No Then
                Return
            End If
            ' Passing False means a missing subkey raises no exception, so the reset also works
            ' when nothing was ever saved.
            My.Computer.Registry.CurrentUser.DeleteSubKeyTree(ResourceLoader.StringResources.GetString(458424), False)
            ' Only non-empty saved values are restored. An empty one stays absent after the
            ' delete.
            If savedText <> "" Then
                ExcelHelper.WriteSetting(CStr(GetResourceString(400864)), savedText)
            End If
            If savedValue <> "" Then
                WriteConfigValue(ResourceLoader.StringResources.GetString(327812), savedValue)
            End If
            MsgBox(ResourceLoader.StringResources.GetString(504974), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
            ' Everything from here runs only after the confirmation. Any exception jumps to MsgErr
            ' and skips the remaining steps, for example leaving the second file in place if
            ' deleting the first one fails.
            folder = CStr(GetFolderPathOf(Environment.SpecialFolder.UserProfile))
            firstFile = WorkbookHelpers.AddInHelpers.ResolvePath(CStr(GetResourceString(505038)))
            secondFile = WorkbookHelpers.AddInHelpers.ResolvePath(CStr(GetResourceString(505090)))
            ' The resource suffix is appended only when the profile path doesn't already end with
            ' it, so it is never doubled.
            If Not folder.EndsWith(ResourceLoader.StringResources.GetString(17706)) Then
                folder = folder & ResourceLoader.StringResources.GetString(17706)
            End If
            folder = folder & WorkbookHelpers.AddInHelpers.ResolvePath(ResourceLoader.StringResources.GetString(400828))
            ' Each file is checked and deleted on its own, so a missing first file doesn't stop
            ' the second from being removed.
            If File.Exists(folder & firstFile) Then
                File.Delete(folder & firstFile)
            End If
            If File.Exists(folder & secondFile) Then
                File.Delete(folder & secondFile)
            End If
            ' SourceFolder is cleared before RunSbdTask runs, so that task starts with it empty.
            ExcelHelper.SourceFolder = ""
            RunSbdTask()
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' The chosen setting is saved on every change. IsDirty only decides whether the shortcuts are
    ''' touched.
    ''' </summary>
    Private Sub UpdateConfiguration(sender As Object, e As EventArgs)
        If CheckBox18.Checked Then
            ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(326328), CStr(GetResourceString(7694)))
        Else
            ExcelHelper.WriteSetting(CStr(GetResourceString(326328)), CStr(GetResourceString(3142)))
        End If
        If ExcelHelper.IsDirty Then
            Return
        End If
        ' Shortcuts are always unregistered first, so a ticked box re-registers them from an empty
        ' state. An unticked box leaves none registered.
        ShortcutTasks.UnregisterShortcuts()
        If GetCheckBox18(Me).Checked Then
            ShortcutTasks.RegisterShortcuts()
        End If
    End Sub

    ' from ToolboxForm38.InstanceSetters.vb
    Private Sub OnLsycCheckedChanged(sender As Object, e As EventArgs)
        ' A ticked box stores one resource value and an unticked box stores an empty string. The
        ' same check then shows or hides six ribbon groups together.
        If CheckedReader.Invoke(GetLsycCheckBox(Me), CheckedReader.Checked) Then
            ExcelTools.ExcelHelper.WriteSetting(CStr(GetResourceString(458376)), ResourceStrings.StringTable.GetString(7694))
        Else
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(458376), "")
        End If
        If CheckedReader.Invoke(GetLsycCheckBox(Me), CheckedReader.Checked) Then
            ' The ticked and unticked branches reach each group through different accessors
            ' (getters, direct fields, casts of GetHostInfo()). Any of them can throw if the host
            ' isn't the expected ribbon type.
            RibbonVisibleWriter.Invoke(SameObjectReader.Invoke(GetCsGroup(GetMainRibbon(Globals.Ribbons)), SameObjectReader.Same), True, RibbonVisibleWriter.Visible)
            RibbonVisibleWriter.Invoke(SameObjectReader.Invoke(Globals.Ribbons.MainRibbon.HZgroup, SameObjectReader.Same), True, RibbonVisibleWriter.Visible)
            RibbonVisibleWriter.Invoke(SameObjectReader.Invoke(GetGrpBg(GetMainRibbon(GetHostInfo())), SameObjectReader.Same), True, RibbonVisibleWriter.Visible)
            RibbonVisibleWriter.Invoke(SameObjectReader.Invoke(CType(GetMainRibbon(GetHostInfo()), ExcelToolboxRibbon).GrpPL, SameObjectReader.Same), True, RibbonVisibleWriter.Visible)
            RibbonVisibleWriter.Invoke(SameObjectReader.Invoke(GetGrpClgj(CType(GetHostInfo(), RibbonHost.ExcelRibbonCollection).MainRibbon), SameObjectReader.Same), True, RibbonVisibleWriter.Visible)
            RibbonVisibleWriter.Invoke(SameObjectReader.Invoke(GetGrpQt(GetMainRibbon(Globals.Ribbons)), SameObjectReader.Same), True, RibbonVisibleWriter.Visible)
        Else
            RibbonVisibleWriter.Invoke(SameObjectReader.Invoke(Globals.Ribbons.MainRibbon.CSgroup, SameObjectReader.Same), False, RibbonVisibleWriter.Visible)
            RibbonVisibleWriter.Invoke(SameObjectReader.Invoke(GetHzGroup(Globals.Ribbons.MainRibbon), SameObjectReader.Same), False, RibbonVisibleWriter.Visible)
            RibbonVisibleWriter.Invoke(SameObjectReader.Invoke(Globals.Ribbons.MainRibbon.grpBG, SameObjectReader.Same), False, RibbonVisibleWriter.Visible)
            RibbonVisibleWriter.Invoke(SameObjectReader.Invoke(GetGrpPl(GetMainRibbon(GetHostInfo())), SameObjectReader.Same), False, RibbonVisibleWriter.Visible)
            RibbonVisibleWriter.Invoke(SameObjectReader.Invoke(Globals.Ribbons.MainRibbon.grpCLGJ, SameObjectReader.Same), False, RibbonVisibleWriter.Visible)
            RibbonVisibleWriter.Invoke(SameObjectReader.Invoke(GetGrpQt(CType(GetHostInfo(), RibbonHost.ExcelRibbonCollection).MainRibbon), SameObjectReader.Same), False, RibbonVisibleWriter.Visible)
        End If
    End Sub

    Private Sub OnCheckBox8CheckedChanged(sender As Object, e As EventArgs)
        ' The two branches call different helpers: ApplyFlag(True) when ticked, and
        ' ExcelHelper.SetState(False) when unticked.
        If CheckedReader.Invoke(CheckBox8, CheckedReader.Checked) Then
            WriteConfigValue(ResourceStrings.StringTable.GetString(458742), ResourceStrings.StringTable.GetString(7694))
            ApplyFlag(True)
        Else
            WriteConfigValue(ResourceStrings.StringTable.GetString(458742), "")
            ExcelTools.ExcelHelper.SetState(False)
        End If
    End Sub

    Private Sub OnNewestVersionLinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        ' The new form is created before this one is closed, then shown.
        Dim splitForm As New SplitItemsForm()
        FormMethodRunner.Invoke(Me, FormMethodRunner.Close)
        FormMethodRunner.Invoke(splitForm, FormMethodRunner.Show)
    End Sub

    Private Sub OnApplyClick(sender As Object, e As EventArgs)
        ExcelTools.ExcelHelper.ApplySettings(Me)
    End Sub

    Private Sub OnResetClick(sender As Object, e As EventArgs)
        ' Follows the same pattern as UpdateConfiguration, keyed on CheckBox19: the setting is
        ' always written, and the shortcut reset and rerun happen only when IsDirty is False.
        If CheckedReader.Invoke(CheckBox19, CheckedReader.Checked) Then
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(503838), CStr(GetResourceString(7694)))
        Else
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(503838), CStr(GetResourceString(3142)))
        End If
        If Not ExcelTools.ExcelHelper.IsDirty Then
            ShortcutTasks.Reset()
            If CheckedReader.Invoke(GetCheckBox19(Me), CheckedReader.Checked) Then
                RunShortcutTask()
            End If
        End If
    End Sub

    Private Sub OnZtblCheckedChanged(sender As Object, e As EventArgs)
        ' While _isLoaded is True, changes to ChkZTBL neither toggle SF_group nor save.
        ' OnSaveSettings applies the same guard.
        If _isLoaded Then Exit Sub
        If CheckedReader.Invoke(ChkZTBL, CheckedReader.Checked) Then
            ' SF_group's Enabled state follows ChkZTBL. The state is set before UpdateSettings
            ' runs.
            ControlFlagSlots.SetControlState(SF_group, True, ControlFlagSlots.Enabled)
        Else
            ControlFlagSlots.SetControlState(GetSfGroup(Me), False, ControlFlagSlots.Enabled)
        End If
        UpdateSettings()
    End Sub

    Private Sub OnSaveSettings(sender As Object, e As EventArgs)
        If Not _isLoaded Then
            UpdateSettings()
        End If
    End Sub

    Private Sub OnUninstallClick(sender As Object, e As EventArgs)
        ' Unlike OnSaveSettings, this handler saves regardless of _isLoaded.
        UpdateSettings()
    End Sub

    Friend Shared Sub Initialize()
        Startup.Initializer.Execute()
    End Sub

    ' from ToolboxForm38.InstanceGetters.vb
    Friend Shared Function GetHbd(a As Object) As Object
        ' DirectCast throws for anything other than an ExcelToolboxRibbon. A Nothing argument
        ' fails on the member access instead.
        Return DirectCast(a, ExcelToolboxRibbon).HBD
    End Function

    Friend Shared Function GetMb(a As Object) As Object
        Return DirectCast(a, ExcelToolboxRibbon).MB
    End Function

    Friend Shared Function GetQt(a As Object) As Object
        Return DirectCast(a, ExcelToolboxRibbon).QT
    End Function

    ''' <summary>
    ''' These shared wrappers forward to their namesakes, so the handlers above can call them
    ''' unqualified.
    ''' </summary>
    Friend Shared Sub RunWorkbookTask()
        ExcelWindowHooks.WindowHooks.RunWorkbookTask()
    End Sub

    Friend Shared Sub RunSheetTask()
        ExcelTools.ExcelHelper.RunSheetTask()
    End Sub

    Friend Shared Sub RunSbdTask()
        ExcelTools.ExcelHelper.RunSbdTask()
    End Sub

    Friend Shared Function GetGrpQt(a As Object) As Object
        Return DirectCast(a, ExcelToolboxRibbon).grpQT
    End Function

    ''' <summary>
    ''' Forwards the flag unchanged. The CheckBox8 handler passes True here.
    ''' </summary>
    Friend Shared Sub ApplyFlag(a As Boolean)
        ExcelTools.ExcelHelper.ApplyFlag(a)
    End Sub

    ''' <summary>
    ''' Called only from OnResetClick, after the shortcut reset, when CheckBox19 is ticked.
    ''' </summary>
    Friend Shared Sub RunShortcutTask()
        HotkeyTools.ShortcutTasks.RunShortcutTask()
    End Sub
End Class
