' Gives callers that hold only untyped Object references access to the controls of ToolboxForm38,
' to ExcelToolboxRibbon groups, to Excel interop window settings and to stored settings. Every
' member takes its target as Object, casts it with DirectCast to the one concrete type it expects,
' then reads a member, sets a property or forwards to a helper. Type checking therefore happens
' only at run time. A value of the wrong type throws InvalidCastException, and Nothing passes the
' cast but fails at the member access with NullReferenceException. None of these members keeps
' state of its own, so they can be called in any order.
Partial Class ToolboxForm38
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The form getters all share this pattern. The argument must be a ToolboxForm38 instance, and
    ''' the control comes back typed as Object, so the caller has to cast it again before using any
    ''' control-specific member.
    ''' </summary>
    Friend Shared Function GetLinkLabel2(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).LinkLabel2
    End Function

    Friend Shared Function GetLabel12(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).Label12
    End Function

    Friend Shared Function GetTextBox1(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).TextBox1
    End Function

    Friend Shared Function GetNewestBB(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).NewestBB
    End Function

    Friend Shared Function GetSj(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).SjButton
    End Function

    Friend Shared Function GetLabel6(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).Label6
    End Function

    Friend Shared Function GetChkKcx(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).chkKCX
    End Function

    Friend Shared Function GetButton9(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).Button9
    End Function

    Friend Shared Function GetLabel8(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).Label8
    End Function

    Friend Shared Function GetLabel7(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).Label7
    End Function

    Friend Shared Function GetLabel4(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).Label4
    End Function

    Friend Shared Function GetButton1(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).Button1
    End Function

    Friend Shared Function GetCheckBox16(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).CheckBox16
    End Function

    ''' <summary>
    ''' The getter name and the field name differ, so a search for the field will not find this
    ''' getter by name.
    ''' </summary>
    Friend Shared Function GetUninstallControl(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).卸载
    End Function

    Friend Shared Function GetLinkLabel1(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).LinkLabel1
    End Function

    Friend Shared Function GetLabel2(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).Label2
    End Function

    Friend Shared Function GetButton6(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).Button6
    End Function

    Friend Shared Function GetButton5(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).Button5
    End Function

    Friend Shared Function GetShortcutKeyControl(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).快捷键
    End Function

    Friend Shared Function GetComboBox2(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).ComboBox2
    End Function

    Friend Shared Function GetCheckBox19(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).CheckBox19
    End Function

    Friend Shared Function GetCheckBox18(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).CheckBox18
    End Function

    ''' <summary>
    ''' Unlike its neighbours, this takes a ComboBox rather than the form. Callers chain it after
    ''' GetComboBox1 or GetComboBox2. The returned ObjectCollection is the live item list, so adding
    ''' to or clearing it changes the drop-down at once.
    ''' </summary>
    Friend Shared Function GetComboBoxItems(a As Object) As Object
        Return DirectCast(a, ComboBox).Items
    End Function

    Friend Shared Function GetComboBox1(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).ComboBox1
    End Function

    Friend Shared Function GetWps(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).WpsTab
    End Function

    Friend Shared Function GetLabel5(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).Label5
    End Function

    Friend Shared Function GetChkWpsRd(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).WpsRdCheckBox
    End Function

    Friend Shared Function GetChkWpsMb(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).WpsMbCheckBox
    End Function

    Friend Shared Function GetCZtbl(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).CztblComboBox
    End Function

    Friend Shared Function GetButton10(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).Button10
    End Function

    Friend Shared Function GetSf3(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).SF3
    End Function

    Friend Shared Function GetSf1(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).SF1
    End Function

    Friend Shared Function GetSf2(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).SF2
    End Function

    Friend Shared Function GetLabel13(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).Label13
    End Function

    Friend Shared Function GetLabel9(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).Label9
    End Function

    Friend Shared Function GetChkZtbl(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).ChkZTBL
    End Function

    Friend Shared Function GetLabel11(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).Label11
    End Function

    Friend Shared Function GetButton2(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).Button2
    End Function

    Friend Shared Function GetButton8(a As Object) As Object
        Return DirectCast(a, ToolboxForm38).Button8
    End Function

    ''' <summary>
    ''' Key and value must each be a String or Nothing; any other type throws InvalidCastException
    ''' before WriteSetting runs. LookupValue reads back through ReadSetting, so the same key string
    ''' links the two calls.
    ''' </summary>
    Friend Shared Sub WriteConfigValue(a As Object, b As Object)
        ExcelTools.ExcelHelper.WriteSetting(DirectCast(a, String), DirectCast(b, String))
    End Sub

    ''' <summary>
    ''' Expects a TabControl, not the form. The returned TabPages collection is live, so removing a
    ''' page from it removes the tab from the control.
    ''' </summary>
    Friend Shared Function GetTabPages(a As Object) As Object
        Return DirectCast(a, TabControl).TabPages
    End Function

    ''' <summary>
    ''' The result of ReadSetting is returned as Object, so callers cast or convert it themselves.
    ''' </summary>
    Friend Shared Function LookupValue(a As Object) As Object
        Return ExcelTools.ExcelHelper.ReadSetting(DirectCast(a, String))
    End Function

    ''' <summary>
    ''' The Excel getters expect a Microsoft.Office.Interop.Excel.Window. A Worksheet or Workbook
    ''' passed here fails the cast. Each getter returns the window's current flag as a Boolean.
    ''' </summary>
    Friend Shared Function GetDisplayGridlines(a As Object) As Boolean
        Return DirectCast(a, Microsoft.Office.Interop.Excel.Window).DisplayGridlines
    End Function

    Friend Shared Function GetDisplayZeros(a As Object) As Boolean
        Return DirectCast(a, Microsoft.Office.Interop.Excel.Window).DisplayZeros
    End Function

    Friend Shared Function GetDisplayHorizontalScrollBar(a As Object) As Boolean
        Return DirectCast(a, Microsoft.Office.Interop.Excel.Window).DisplayHorizontalScrollBar
    End Function

    ''' <summary>
    ''' Takes no argument and returns AppConfig.MyContext.Computer as Object.
    ''' </summary>
    Friend Shared Function GetAppSetting() As Object
        Return AppConfig.MyContext.Computer
    End Function

    ''' <summary>
    ''' The ribbon getters expect an ExcelToolboxRibbon, such as the value GetMainRibbon returns.
    ''' Each returns one group or tab as Object.
    ''' </summary>
    Friend Shared Function GetHzGroup(a As Object) As Object
        Return DirectCast(a, ExcelToolboxRibbon).HZgroup
    End Function

    Friend Shared Function GetGrpPl(a As Object) As Object
        Return DirectCast(a, ExcelToolboxRibbon).PrintLayoutGroup
    End Function

    ''' <summary>
    ''' Expects the interop Workbooks collection and returns its Count, which is 0 when no workbook
    ''' is open.
    ''' </summary>
    Friend Shared Function GetWorkbookCount(a As Object) As Integer
        Return DirectCast(a, Microsoft.Office.Interop.Excel.Workbooks).Count
    End Function

    ''' <summary>
    ''' The setters write the Boolean b straight to the window property, so the change shows at
    ''' once. They pair with the getters above for saving and restoring a display state.
    ''' </summary>
    Friend Shared Sub SetDisplayWorkbookTabs(a As Object, b As Boolean)
        DirectCast(a, Microsoft.Office.Interop.Excel.Window).DisplayWorkbookTabs = b
    End Sub

    Friend Shared Sub SetDisplayHorizontalScrollBar(a As Object, b As Boolean)
        DirectCast(a, Microsoft.Office.Interop.Excel.Window).DisplayHorizontalScrollBar = b
    End Sub

    Friend Shared Sub SetDisplayVerticalScrollBar(a As Object, b As Boolean)
        DirectCast(a, Microsoft.Office.Interop.Excel.Window).DisplayVerticalScrollBar = b
    End Sub

    Friend Shared Function GetTab1(a As Object) As Object
        Return DirectCast(a, ExcelToolboxRibbon).Tab1
    End Function

    Friend Shared Sub SetDisplayGridlines(a As Object, b As Boolean)
        DirectCast(a, Microsoft.Office.Interop.Excel.Window).DisplayGridlines = b
    End Sub

    Friend Shared Sub SetDisplayZeros(a As Object, b As Boolean)
        DirectCast(a, Microsoft.Office.Interop.Excel.Window).DisplayZeros = b
    End Sub

    ''' <summary>
    ''' The cast targets the _Worksheet interface rather than Worksheet because Worksheet exposes
    ''' both an Activate method and an Activate event. Through the interface the call resolves to
    ''' the method.
    ''' </summary>
    Friend Shared Sub ActivateWorksheet(a As Object)
        DirectCast(a, Microsoft.Office.Interop.Excel._Worksheet).Activate()
    End Sub

    ''' <summary>
    ''' Returns Globals.Ribbons as Object. Pass the result to GetMainRibbon, which casts it to
    ''' RibbonHost.ExcelRibbonCollection.
    ''' </summary>
    Friend Shared Function GetHostInfo() As Object
        Return Globals.Ribbons
    End Function

    Friend Shared Function GetMainRibbon(a As Object) As Object
        Return DirectCast(a, RibbonHost.ExcelRibbonCollection).MainRibbon
    End Function

    ''' <summary>
    ''' Environment.GetFolderPath returns a String, which is boxed here as Object.
    ''' </summary>
    Friend Shared Function GetFolderPathOf(a As Environment.SpecialFolder) As Object
        Return Environment.GetFolderPath(a)
    End Function

    Friend Shared Function GetCsGroup(a As Object) As Object
        Return DirectCast(a, ExcelToolboxRibbon).CSgroup
    End Function

    Friend Shared Function GetGrpBg(a As Object) As Object
        Return DirectCast(a, ExcelToolboxRibbon).BgGroup
    End Function

    Friend Shared Function GetGrpClgj(a As Object) As Object
        Return DirectCast(a, ExcelToolboxRibbon).ToolsGroup
    End Function

    ''' <summary>
    ''' Forwards to WorkbookHelpers.AddInHelpers.IsReady and returns its Boolean unchanged.
    ''' </summary>
    Friend Shared Function IsReady() As Boolean
        Return WorkbookHelpers.AddInHelpers.IsReady
    End Function

    ''' <summary>
    ''' Takes no arguments and forwards to ResourceStrings.StringTable.Initialize, returning
    ''' nothing.
    ''' </summary>
    Friend Shared Sub RunStartupTask()
        ResourceStrings.StringTable.Initialize()
    End Sub
End Class
