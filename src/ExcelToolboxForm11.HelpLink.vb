Imports Microsoft.Office.Interop

Partial Public Class ExcelToolboxForm11
    Inherits System.Windows.Forms.Form

    Private Sub HelpLinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The setting is stored first, so it is already written when the help form below is
        ' created.
        ExcelTools.ExcelHelper.WriteSetting("帮助", "批量修改批注")
        ' This form closes before the help form opens.
        Me.Close()
        Dim helpForm As New ExcelToolboxForm19
        ' Show is modeless, so the handler returns without waiting for the help form to close.
        helpForm.Show()
    End Sub

End Class
