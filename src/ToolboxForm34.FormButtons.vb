' Partial toolbox form that declares its buttons, labels, group boxes and numeric inputs, and
' handles a few of their events. Changing tabs saves the selected tab index as a setting, but only
' while _workbookState compares equal to False. Command6 and HL_Exit each just close the form, and
' Button1 and HL_Help both open help for it.
Partial Class ToolboxForm34
    Inherits System.Windows.Forms.Form

    Friend WithEvents HL_Exit As System.Windows.Forms.Button
    Friend WithEvents HL_Help As System.Windows.Forms.Button
    Friend WithEvents BtxButton As System.Windows.Forms.Button
    Friend WithEvents XtxButton As System.Windows.Forms.Button
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents HighlightTysLabel As System.Windows.Forms.Label
    Public WithEvents HL_BJSbutton As System.Windows.Forms.Button
    Friend WithEvents HL_group1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents FirstLabel As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents HighlightLabel2 As System.Windows.Forms.Label
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Numeric2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Numeric1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents SlButton As System.Windows.Forms.Button

    ''' <summary>
    ''' Object compared late-bound against False in SaveSelectedTab, so the tab index is persisted
    ''' only while this equals False.
    ''' </summary>
    Private _workbookState As Object

    ''' <summary>
    ''' TabControl raises SelectedIndexChanged for changes made in code as well as clicks, so
    ''' setting SelectedIndex programmatically also writes the setting when the guard allows.
    ''' </summary>
    Private Sub SaveSelectedTab(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If _workbookState = False Then
            ' The key comes from GetResourceText, and the value is the zero-based tab index, so
            ' selecting the third tab stores 2.
            ExcelTools.ExcelHelper.WriteSetting(GetResourceText(490410), TabControl1.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' Whatever the name says, this only closes the form, exactly as the HL_Exit handler does.
    ''' </summary>
    Private Sub OpenMainForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command6.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both buttons share this handler, which shows help and passes this form; nothing here closes
    ''' anything.
    ''' </summary>
    Private Sub CloseToolbox(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click, HL_Help.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    ''' <summary>
    ''' Whatever the name says, this only closes the form and opens nothing.
    ''' </summary>
    Private Sub OpenSettingsForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles HL_Exit.Click
        Me.Close()
    End Sub
End Class
