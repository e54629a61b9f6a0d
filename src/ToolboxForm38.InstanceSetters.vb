Partial Public Class ToolboxForm38
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent attaches this to ComboBox2.SelectedIndexChanged, so it writes on every
    ''' change of selection, whether made by the user or by code setting SelectedIndex.
    ''' </summary>
    Private Sub OnRegisterClick(sender As Object, e As EventArgs)
        ' Whatever ControlTextReader reads from ComboBox2 is stored under key 503866. Nothing here
        ' checks that a value is selected.
        WriteConfigValue(ResourceStrings.StringTable.GetString(503866), ControlTextReader.Invoke(GetComboBox2(Me), ControlTextReader.ComboBoxText))
    End Sub

    Private Sub OnEmptyClick(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' InitializeComponent attaches this to CheckBox17.CheckedChanged, so it runs on both checking
    ''' and unchecking, and sender is then that check box.
    ''' </summary>
    Private Sub OnShortcutClick(sender As Object, e As EventArgs)
        ' _rb1 (Instance) has to be assigned before any shortcut button is clicked. If it is Nothing,
        ' reading Mbq throws NullReferenceException.
        YCribbon(ClickedTextReader.Invoke(sender, ClickedTextReader.Text), _rb1.MainToggleButton)
    End Sub

    ''' <summary>
    ''' InitializeComponent attaches this to TabControl1.MouseDown, which supplies coordinates in
    ''' the same space as the header rectangles.
    ''' </summary>
    Private Sub OnMouseDownTab(sender As Object, e As MouseEventArgs)
        ' The empty Catch swallows any exception from the hit test, so a failure leaves the
        ' current tab selected and shows the user nothing.
        Try
            ' e.X and e.Y are relative to the sender, and GetTabRect returns TabControl1 client
            ' coordinates. The handler therefore only hit-tests correctly when it is attached to
            ' TabControl1 itself.
            Dim v As Point = New Point(e.X, e.Y)
            ' i and xx are declared once outside the loop and overwritten on each pass; with no
            ' tab pages the loop body never runs.
            Dim i = 0 : Dim xx As Rectangle
            ' Every header is tested, and if rectangles overlapped the last match would win. A
            ' click outside all headers leaves SelectedIndex unchanged.
            For i = 0 To Me.TabControl1.TabPages.Count - 1
                ' Indexes stay within 0 to Count - 1, the range GetTabRect accepts. Example: with
                ' three tabs and a click inside the second header, i = 1 matches and becomes the
                ' selection.
                xx = Me.TabControl1.GetTabRect(i)
                If xx.Contains(v) Then Me.TabControl1.SelectedIndex = i
            Next

        Catch ex As Exception : End Try
    End Sub

    ''' <summary>
    ''' A Shared Sub New runs once, before the first instance is created or any shared member is
    ''' used. RunStartupTask therefore always finishes before EnsureInitialized, and both finish
    ''' before any of the shared accessors below run.
    ''' </summary>
    Shared Sub New()
        ' If either call throws, the type initializer fails and every later use of ToolboxForm38
        ' raises TypeInitializationException, so neither instances nor shared accessors can be
        ' used after that.
        RunStartupTask()
        EmbeddedResources.ResourceLoader.EnsureInitialized()
    End Sub

    Friend Shared Function IsInstanceNull() As Boolean
        ' True until _defaultInstance is assigned. Call this before GetInstance, which returns the
        ' field as is, including Nothing.
        Return _defaultInstance Is Nothing
    End Function

    Friend Shared Function GetInstance() As ToolboxForm38
        Return _defaultInstance
    End Function

    ''' <summary>
    ''' The shared setters all cast with DirectCast. A wrong type for a or b throws
    ''' InvalidCastException, while b = Nothing stores Nothing. For WithEvents fields the assignment
    ''' goes through the generated property, so handlers bound with Handles move to the new control.
    ''' </summary>
    Friend Shared Sub SetTabControl1(a As Object, b As Object)
        ' a = Nothing makes the assignment throw NullReferenceException. Replacing TabControl1
        ' does not move its tab pages or add the new control to the form, and the MouseDown
        ' handler that InitializeComponent added with AddHandler stays on the old control.
        DirectCast(a, ToolboxForm38).TabControl1 = DirectCast(b, TabControl)
    End Sub

    Friend Shared Sub SetRibbonTab(a As Object, b As Object)
        ' Only the field changes. The page already in TabControl1.TabPages stays there, so
        ' GetRibbonTab then returns a page that is not the one shown.
        DirectCast(a, ToolboxForm38).功能区 = DirectCast(b, TabPage)
    End Sub

    Friend Shared Sub SetCheckBox10(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).CheckBox10 = DirectCast(b, CheckBox)
    End Sub

    Friend Shared Sub SetGrpQtBox(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).grpQT = DirectCast(b, GroupBox)
    End Sub

    Friend Shared Sub SetCheckBox15(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).CheckBox15 = DirectCast(b, CheckBox)
    End Sub

    Friend Shared Sub SetCheckBox14(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).CheckBox14 = DirectCast(b, CheckBox)
    End Sub

    Friend Shared Sub SetCheckBox20(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).CheckBox20 = DirectCast(b, CheckBox)
    End Sub

    Friend Shared Sub SetCheckBox9(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).CheckBox9 = DirectCast(b, CheckBox)
    End Sub

    Friend Shared Sub SetCheckBox6(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).CheckBox6 = DirectCast(b, CheckBox)
    End Sub

    Friend Shared Sub SetCheckBox2(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).CheckBox2 = DirectCast(b, CheckBox)
    End Sub

    Friend Shared Sub SetCheckBox1(a As Object, b As Object)
        ' The CheckedChanged handler that InitializeComponent attached with AddHandler stays with
        ' the old box and is not moved to the new one; the same holds for CheckBox2, CheckBox6,
        ' CheckBox9 and CheckBox20.
        DirectCast(a, ToolboxForm38).CheckBox1 = DirectCast(b, CheckBox)
    End Sub

    Friend Shared Sub SetShowTipsCheckBox(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).ShowTipsCheckBox = DirectCast(b, CheckBox)
    End Sub

    Friend Shared Sub SetFourthOptionCheckBox(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).FourthOptionCheckBox = DirectCast(b, CheckBox)
    End Sub

    Friend Shared Sub SetRegisterTab(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).注册 = DirectCast(b, TabPage)
    End Sub

    Friend Shared Sub SetCheckBox8(a As Object, b As Object)
        ' OnCheckBox8CheckedChanged reads the CheckBox8 field, not its sender, so after a
        ' replacement it reads the new box's state.
        DirectCast(a, ToolboxForm38).CheckBox8 = DirectCast(b, CheckBox)
    End Sub

    Friend Shared Sub SetTitleLabel(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).TitleLabel = DirectCast(b, Label)
    End Sub

    Friend Shared Sub SetLabel3(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).Label3 = DirectCast(b, Label)
    End Sub

    Friend Shared Sub SetZche(a As Object, b As Object)
        ' ConfirmAndClose is attached to ZCHE.Click with AddHandler, so it stays on the old
        ' button, and the new button is not placed on the 注册 page where Stack put the original.
        DirectCast(a, ToolboxForm38).ZCHE = DirectCast(b, Button)
    End Sub

    Friend Shared Sub SetStatusLabel(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).StatusLabel = DirectCast(b, Label)
    End Sub

    Friend Shared Sub SetLabel12(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).Label12 = DirectCast(b, Label)
    End Sub

    Friend Shared Sub SetLabel8(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).Label8 = DirectCast(b, Label)
    End Sub

    Friend Shared Sub SetTextBox1(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).TextBox1 = DirectCast(b, TextBox)
    End Sub

    Friend Shared Sub SetLabel7(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).Label7 = DirectCast(b, Label)
    End Sub

    Friend Shared Sub SetNewestBB(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).NewestBB = DirectCast(b, LinkLabel)
    End Sub

    Friend Shared Sub SetLabel6(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).Label6 = DirectCast(b, Label)
    End Sub

    Friend Shared Sub SetButton1(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).Button1 = DirectCast(b, Button)
    End Sub

    Friend Shared Sub SetCheckBox16(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).CheckBox16 = DirectCast(b, CheckBox)
    End Sub

    Friend Shared Sub SetUninstallTab(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).卸载 = DirectCast(b, TabPage)
    End Sub

    Friend Shared Sub SetLabel2(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).Label2 = DirectCast(b, Label)
    End Sub

    Friend Shared Sub SetButton6(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).Button6 = DirectCast(b, Button)
    End Sub

    Friend Shared Sub SetButton5(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).Button5 = DirectCast(b, Button)
    End Sub

    Friend Shared Sub SetShortcutTab(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).快捷键 = DirectCast(b, TabPage)
    End Sub

    Friend Shared Sub SetComboBox2(a As Object, b As Object)
        ' OnRegisterClick stays attached to the old ComboBox2, so selections in a box assigned
        ' here do not reach it through that wiring.
        DirectCast(a, ToolboxForm38).ComboBox2 = DirectCast(b, ComboBox)
    End Sub

    Friend Shared Sub SetCheckBox19(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).CheckBox19 = DirectCast(b, CheckBox)
    End Sub

    Friend Shared Sub SetZoomTab(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).缩放比例 = DirectCast(b, TabPage)
    End Sub

    Friend Shared Sub SetButton10(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).Button10 = DirectCast(b, Button)
    End Sub

    Friend Shared Sub SetSF1(a As Object, b As Object)
        ' SF1 is one of the three radio buttons Stack placed in SF_group. A replacement is not
        ' added to that group box, so it is not grouped with SF2 and SF3, where checking one
        ' unchecks the others.
        DirectCast(a, ToolboxForm38).SF1 = DirectCast(b, RadioButton)
    End Sub

    Friend Shared Sub SetLabel9(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).Label9 = DirectCast(b, Label)
    End Sub

    Friend Shared Sub SetChkZTBL(a As Object, b As Object)
        DirectCast(a, ToolboxForm38).ChkZTBL = DirectCast(b, CheckBox)
    End Sub

    ''' <summary>
    ''' The getters follow the setters' DirectCast rule: a wrong type throws InvalidCastException,
    ''' and a = Nothing throws NullReferenceException on the field read. Results are typed Object,
    ''' so callers cast them back.
    ''' </summary>
    Friend Shared Function GetRibbonTab(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).功能区
    End Function

    ''' <summary>
    ''' This is the form's GroupBox holding CheckBox3, CheckBox5, CheckBox11, CheckBox14 and
    ''' CheckBox15, unlike GetGrpQt, which casts its argument to ExcelToolboxRibbon and returns that
    ''' ribbon's grpQT.
    ''' </summary>
    Friend Shared Function GetGrpQtBox(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).grpQT
    End Function

    Friend Shared Function GetRegisterTab(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).注册
    End Function

    Friend Shared Function GetZoomTab(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).缩放比例
    End Function

    Friend Shared Function GetSfGroup(a As Object) As Object
        ' SF_group holds Label13 and radio buttons SF1 to SF3, so enabling or disabling it through
        ' this reference switches all four at once.
        Return DirectCast(a, ToolboxForm38).SF_group
    End Function

    Friend Shared Function GetControls(a As Object) As Object
        ' This casts to Control, not ToolboxForm38, so it returns the Controls collection of any
        ' control, including tab pages and group boxes.
        Return DirectCast(a, Control).Controls
    End Function

    Friend Shared Function GetOtherTab(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).其他
    End Function

    Friend Shared Function GetTabControl1(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).TabControl1
    End Function

    Friend Shared Function GetResourceString(a As Integer) As Object
        ' The return type is Object, so callers convert with CStr, as OnLsycCheckedChanged and
        ' OnResetClick do.
        Return ResourceStrings.StringTable.GetString(a)
    End Function

    ''' <summary>
    ''' OnLsycCheckedChanged reads the box only through this getter, never through the LsycCheckBox
    ''' field.
    ''' </summary>
    Friend Shared Function GetLsycCheckBox(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).LsycCheckBox
    End Function

    Friend Shared Function GetCheckBox10(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).CheckBox10
    End Function

    Friend Shared Function GetCheckBox9(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).CheckBox9
    End Function

    Friend Shared Function GetCheckBox6(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).CheckBox6
    End Function

    Friend Shared Function GetCheckBox2(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).CheckBox2
    End Function

    Friend Shared Function GetButton4(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).Button4
    End Function

    Friend Shared Function GetCheckBox5(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).CheckBox5
    End Function

    Friend Shared Function GetCheckBox11(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).CheckBox11
    End Function

    Friend Shared Function GetCheckBox15(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).CheckBox15
    End Function

    Friend Shared Function GetCheckBox14(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).CheckBox14
    End Function

    Friend Shared Function GetCheckBox3(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).CheckBox3
    End Function

    ''' <summary>
    ''' grpGJX holds CheckBox13, whose CheckedChanged runs RunFirstAction, and CheckBox12.
    ''' </summary>
    Friend Shared Function GetGrpGJX(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).grpGJX
    End Function

    Friend Shared Function GetCheckBox12(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).CheckBox12
    End Function

    ''' <summary>
    ''' CheckBox20's CheckedChanged runs OnDhGroupChanged, so setting Checked on the returned box
    ''' from code also runs it.
    ''' </summary>
    Friend Shared Function GetCheckBox20(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).CheckBox20
    End Function

    Friend Shared Function GetCheckBox17(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).CheckBox17
    End Function

    Friend Shared Function GetCheckBox13(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).CheckBox13
    End Function

    Friend Shared Function GetCheckBox7(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).CheckBox7
    End Function

    ''' <summary>
    ''' Label1 is the first control on the 功能区 page, laid out above CheckBox1.
    ''' </summary>
    Friend Shared Function GetLabel1(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).Label1
    End Function

    Friend Shared Function GetCheckBox1(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).CheckBox1
    End Function

    ''' <summary>
    ''' ConfirmCheckBox's CheckedChanged runs UpdateWindowCaption, so changing Checked on the
    ''' returned box from code triggers it as well.
    ''' </summary>
    Friend Shared Function GetConfirmCheckBox(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).ConfirmCheckBox
    End Function

    ''' <summary>
    ''' GrpXS holds the seven option check boxes from FirstOptionCheckBox to ConfirmCheckBox, so
    ''' Stack makes it 24 + 26 × 7 = 206 pixels high.
    ''' </summary>
    Friend Shared Function GetGrpXS(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).GrpXS
    End Function

    ''' <summary>
    ''' 显示设置 is the tab page holding GrpXS, FirstActionButton and Button2; it is the second page
    ''' added to TabControl1, at index 1.
    ''' </summary>
    Friend Shared Function GetDisplaySettings(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).显示设置
    End Function

    Friend Shared Function GetFirstOptionCheckBox(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).FirstOptionCheckBox
    End Function

    Friend Shared Function GetShowTipsCheckBox(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).ShowTipsCheckBox
    End Function

    Friend Shared Function GetFourthOptionCheckBox(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).FourthOptionCheckBox
    End Function

    Friend Shared Function GetFifthOptionCheckBox(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).FifthOptionCheckBox
    End Function

    Friend Shared Function GetAutoUpdateCheckBox(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).AutoUpdateCheckBox
    End Function

    Friend Shared Function GetButton3(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).Button3
    End Function

    ''' <summary>
    ''' FirstActionButton's Click runs SetControlsChecked, as wired in InitializeComponent.
    ''' </summary>
    Friend Shared Function GetFirstActionButton(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).FirstActionButton
    End Function

    Friend Shared Function GetSecondOptionCheckBox(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).SecondOptionCheckBox
    End Function

    Friend Shared Function GetCheckBox8(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).CheckBox8
    End Function

    Friend Shared Function GetTitleLabel(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).TitleLabel
    End Function

    Friend Shared Function GetLabel3(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).Label3
    End Function

    ''' <summary>
    ''' ZCHE is the button on the 注册 page whose Click runs ConfirmAndClose.
    ''' </summary>
    Friend Shared Function GetZche(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).ZCHE
    End Function

    ''' <summary>
    ''' StatusLabel sits on the 注册 page directly under TitleLabel, as Stack lays them out.
    ''' </summary>
    Friend Shared Function GetStatusLabel(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).StatusLabel
    End Function
End Class
