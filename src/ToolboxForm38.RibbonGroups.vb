' Links checkbox-style controls on this form to groups of the Excel toolbox ribbon and stores each
' choice as a setting. Instance must run first to keep the ribbon that every change handler reads.
' Each handler passes its sender and one ribbon group to YCribbon. Closing the form saves the
' selected tab index.
Imports System.Windows.Forms
Imports System.Runtime.InteropServices.Marshal
Partial Public Class ToolboxForm38
    Inherits System.Windows.Forms.Form

    Dim _rb1 As ExcelToolboxRibbon
    ''' <summary>
    ''' Keeps RB1 for the change handlers, which use _rb1 without a null check; the return value is
    ''' always Nothing.
    ''' </summary>
    Public Function Instance(ByVal RB1 As ExcelToolboxRibbon) As Object
        Me._rb1 = RB1
        Return Nothing
    End Function
    Private Sub OnFormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        WriteConfigValue(CStr(GetResourceString(503816)), TabControl1.SelectedIndex.ToString())
    End Sub

    ''' <summary>
    ''' XM and RBitem are late-bound through CallByName, so any objects exposing the named members
    ''' work. A checked XM sets the item's property to False, while any other state, including
    ''' indeterminate, sets it to True. Either way, a setting is written under a fixed prefix joined
    ''' with another XM property.
    ''' </summary>
    Sub YCribbon(ByVal XM, ByVal RBitem)
        If CallByName(XM, CStr(GetResourceString(504546)), CallType.Get) = CheckState.Checked Then
            CallByName(RBitem, CStr(GetResourceString(54004)), CallType.Let, False)
            WriteConfigValue(CStr(GetResourceString(458476)) & CallByName(XM, CStr(GetResourceString(36224)), CallType.Get), CStr(GetResourceString(7694)))
        Else
            CallByName(RBitem, CStr(GetResourceString(54004)), CallType.Let, True)
            ExcelTools.ExcelHelper.WriteSetting(CStr(GetResourceString(458476)) & CallByName(XM, CStr(GetResourceString(36224)), CallType.Get), CStr(GetResourceString(3142)))
        End If
    End Sub

    Private Sub OnCsGroupChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        YCribbon(sender, _rb1.CSgroup)
    End Sub

    Private Sub OnSelectedGroupChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        YCribbon(sender, GetHzGroup(_rb1))
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        YCribbon(sender, _rb1.BgGroup)
    End Sub

    Private Sub OnFallbackGroupChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        YCribbon(sender, GetGrpPl(_rb1))
    End Sub

    Private Sub OnSecondaryGroupChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        YCribbon(sender, _rb1.ToolsGroup)
    End Sub

    Private Sub OnFormActivated(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
    End Sub

    Private Sub OnDhGroupChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        YCribbon(sender, _rb1.DH)
    End Sub

End Class
