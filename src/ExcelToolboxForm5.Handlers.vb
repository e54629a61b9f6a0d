' Handles the form's events: load restores the last selected tab, tab changes save the new index,
' one checkbox controls another, and each panel has its own help and exit buttons. The tab index
' is read and written through ExcelHelper settings keyed by 172364. _isInitialized, cleared at the
' end of load, decides whether a tab change is saved.
Imports Microsoft.Office.Tools.Excel
Imports Microsoft.Office.Tools
Imports System.Environment
Imports System.Net.Mail
Imports System.Drawing.Imaging
Imports System.Data.OleDb
Imports System.Text

Partial Public Class ExcelToolboxForm5
    Inherits System.Windows.Forms.Form

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        OwnerWriter.Invoke(Me, ExcelTools.ExcelHelper.GetOwnerForm(Me), OwnerWriter.Owner)
        ' The stored value is converted to a number and truncated with Fix, so 2.7 selects tab 2.
        ' Setting SelectedIndex here can raise SelectedIndexChanged before _isInitialized is
        ' cleared.
        SelectedIndexWriter.Invoke(TabControl1, CInt(Fix(FixConversion.Invoke(NumberConverter.Invoke(CStr(ResolveRange(GetSupportValue(172364))), NumberConverter.Handler), FixConversion.Truncate))), SelectedIndexWriter.SelectedIndex)
        _isInitialized = False
    End Sub

    Private Sub OnHelpClick(ByVal sender As Object, ByVal e As EventArgs) Handles CG_HELP.Click
        FormMethodRunner.Invoke(Me, FormMethodRunner.Close)
    End Sub

    Private Sub OnCancelClick(ByVal sender As Object, ByVal e As EventArgs) Handles CG_EXIT.Click
        ExcelTools.ExcelHelper.CloseForm(Me)
    End Sub

    Private Sub OnApplyClick(ByVal sender As Object, ByVal e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The write happens only while _isInitialized is False, and the index is stored as text.
        If Not _isInitialized Then
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(172364), TypedStringConversion.Invoke(IndexAndPositionReader.Invoke(TabControl1, IndexAndPositionReader.SelectedIndex), TypedStringConversion.ToText))
        End If
    End Sub

    Private Sub ProcessSelection(ByVal sender As Object, ByVal e As EventArgs) Handles KeepHighlightCheckBox.CheckedChanged
        If CheckedReader.Invoke(KeepHighlightCheckBox, CheckedReader.Checked) Then
            ControlFlagSlots.SetControlState(HighlightCheckBox, True, ControlFlagSlots.Enabled)
        Else
            ' Turning keep-highlight off disables HighlightCheckBox and also unchecks the control
            ' that GetCgHllzControl returns.
            ControlFlagSlots.SetControlState(HighlightCheckBox, False, ControlFlagSlots.Enabled)
            ControlFlagSlots.SetControlState(GetCgHllzControl(Me), False, ControlFlagSlots.Checked)
        End If
    End Sub

    Private Sub OnHelpRequested(ByVal sender As Object, ByVal e As EventArgs) Handles Z_HELP.Click
        FormMethodRunner.Invoke(Me, FormMethodRunner.Close)
    End Sub

    Private Sub OnCloseButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles Z_EXIT.Click
        ExcelTools.ExcelHelper.CloseForm(Me)
    End Sub

End Class
