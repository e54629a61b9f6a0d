' Holds the form's control fields and two handlers that both read TabControl1.SelectedIndex. One
' stores that index as the "TJDW" setting unless _isSheetReady is set. The other uses it to pick
' which locate routine to run.
Partial Public Class ExcelToolboxForm19
    Inherits System.Windows.Forms.Form

    Public WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents OptionCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ZZ_TestTool As System.Windows.Forms.LinkLabel
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DTJ_cxTXT As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DTJ_SL As System.Windows.Forms.LinkLabel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents DTJ_N2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents DTJ_N1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents DTJ_YC As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' When True, ShowInfoMessage returns without writing the setting.
    ''' </summary>
    Private _isSheetReady As Boolean

#Region "代码区"
    Private Sub ShowInfoMessage(sender As Object, e As EventArgs)
        If _isSheetReady Then Exit Sub
        ' The index is stored as text via CStr, so selecting the third tab saves "2".
        ExcelTools.ExcelHelper.WriteSetting("TJDW", CStr(TabControl1.SelectedIndex))
    End Sub
    Private Sub LocateByActiveTab(sender As Object, e As EventArgs)
        ' Only indexes 0 and 4 run a routine; any other tab, such as index 2, does nothing, and
        ' the two checks never both match.
        If TabControl1.SelectedIndex = 0 Then
            Call 按条件定位()
        End If
        If TabControl1.SelectedIndex = 4 Then
            Call 多条件定位行()
        End If
    End Sub
#End Region

End Class
