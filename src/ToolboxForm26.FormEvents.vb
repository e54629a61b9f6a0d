' Restores the saved tab on load and saves each later tab change through the settings helpers.
Imports ExcelTools.ExcelHelper

Partial Public Class ToolboxForm26
    Inherits Form

    Dim _isClosing As Boolean

    Private Sub HandleFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        _isClosing = True
    End Sub

    Private Sub RefreshTabTitle(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If _isInitialized = False Then
            ' Saved only while _isInitialized is False, which Load sets after restoring the index.
            WriteSetting(ResourceStrings.StringTable.MNqA3mNKj59(47314), CStr(TabControl1.SelectedIndex))
        End If
    End Sub

    Private Sub HandleFormLoad(sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
        ' Val yields 0 for text not starting with a number, selecting the first tab.
        TabControl1.SelectedIndex = CInt(Val(ReadSetting(ResourceStrings.StringTable.MNqA3mNKj59(47314))))
        _isInitialized = False


    End Sub

    Private Sub HandleHelpClick(sender As Object, e As EventArgs) Handles TS_EXIT.Click
        Close()
    End Sub
End Class
