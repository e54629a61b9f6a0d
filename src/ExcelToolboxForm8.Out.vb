' Out of the build (README names it): the pieces of ExcelToolboxForm8 whose targets stand in no
' file under any name. Moved from ExcelToolboxForm8.vb unchanged.
Imports ExcelTools

Partial Public Class ExcelToolboxForm8

    ' From Sub New: Button3_Click and Button4_Click (the 查找替换 job) stand in no file.
    Private Sub WireMissingHandlers()
        ' These are wired here rather than with Handles. Adding Handles as well would run them
        ' twice.
        AddHandler Button3.Click, AddressOf Button3_Click
        AddHandler Button4.Click, AddressOf Button4_Click
    End Sub

    ' 查找替换: ExcelHelper.RunFormAction stands in no file.
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ExcelHelper.RunFormAction(Me)
    End Sub

    ' RegExTest stands in no file.
    Private Sub ZZ_TestTool_LinkClicked(ByVal sender As System.Object, ByVal E As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ZZ_TestTool.LinkClicked
        Call New RegExTest().Show()
    End Sub

End Class
