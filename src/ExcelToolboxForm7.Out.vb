' Out of the build (README names it): the pieces of ExcelToolboxForm7 whose targets stand in no
' file under any name. Moved from ExcelToolboxForm7.vb unchanged.
Imports ExcelTools

Partial Public Class ExcelToolboxForm7

    ' From Sub New: FirstButton_Click, SecondButton_Click and Button3_Click stand in no file.
    Private Sub WireMissingHandlers()
        AddHandler FirstButton.Click, AddressOf FirstButton_Click
        AddHandler SecondButton.Click, AddressOf SecondButton_Click
        AddHandler Button3.Click, AddressOf Button3_Click
    End Sub

    ' ExcelHelper.OutputAll stands in no file.
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ExcelHelper.OutputAll(Me)
    End Sub

End Class
