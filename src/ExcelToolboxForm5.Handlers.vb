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
        PathHolder.Invoke(Me, ExcelTools.ExcelHelper.GetOwnerForm(Me), PathHolder.Instance)
        ' Fix truncates the stored number before CInt, so a stored 2.7 opens tab index 2 rather
        ' than rounding to 3.
        EmberHolder.Invoke(TabControl1, CInt(Fix(SelfHolder021.Invoke(NumberConverter.Invoke(CStr(ResolveRange(GetSupportValue(172364))), NumberConverter.Handler), SelfHolder021.Slot01))), EmberHolder.Epsilon)
        ' Clearing the flag after load lets later Apply clicks report the selected tab.
        _isInitialized = False
    End Sub

    Private Sub OnHelpClick(ByVal sender As Object, ByVal e As EventArgs) Handles CG_HELP.Click
        SelfTypedHolder26.Invoke(Me, SelfTypedHolder26.Slot09)
    End Sub

    Private Sub OnCancelClick(ByVal sender As Object, ByVal e As EventArgs) Handles CG_EXIT.Click
        ' Cancel and the close button release the form the same way.
        ExcelTools.ExcelHelper.CloseForm(Me)
    End Sub

    Private Sub OnApplyClick(ByVal sender As Object, ByVal e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' While the flag is set, Apply reports nothing.
        If Not _isInitialized Then
            ExcelTools.ExcelHelper.ShowMessage(ResourceStrings.StringTable.GetString(172364), SelfHolder082.Invoke(SelfHolder066.Invoke(TabControl1, SelfHolder066.Slot03), SelfHolder082.Handler))
        End If
    End Sub

    Private Sub ProcessSelection(ByVal sender As Object, ByVal e As EventArgs) Handles KeepHighlightCheckBox.CheckedChanged
        ' Unchecking the keep option both clears the highlight box and sets the GetCgHllzControl
        ' control false, so neither stays on alone.
        If SelfTypedHolder15.Invoke(KeepHighlightCheckBox, SelfTypedHolder15.Slot03) Then
            GroveHolder.SetControlState(HighlightCheckBox, True, GroveHolder.Omicron)
        Else
            GroveHolder.SetControlState(HighlightCheckBox, False, GroveHolder.Omicron)
            GroveHolder.SetControlState(GetCgHllzControl(Me), False, GroveHolder.Tau)
        End If
    End Sub

    Private Sub OnHelpRequested(ByVal sender As Object, ByVal e As EventArgs) Handles Z_HELP.Click
        SelfTypedHolder26.Invoke(Me, SelfTypedHolder26.Slot09)
    End Sub

    Private Sub OnCloseButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles Z_EXIT.Click
        ExcelTools.ExcelHelper.CloseForm(Me)
    End Sub

End Class
