' Out of the build (README names it): the pieces of MainForm7 whose targets stand in no file under
' any name. Moved from MainForm7.vb unchanged.
Partial Public Class MainForm7

    ' From Sub New: OptionCheckBox_Click, Button3_Click and Button4_Click stand in no file.
    Private Sub WireMissingHandlers()
        ' Button3 and Button4 are wired here rather than by Handles, so adding Handles to their
        ' methods would run them twice.
        AddHandler cTJGS.Click, AddressOf OptionCheckBox_Click
        AddHandler Button3.Click, AddressOf Button3_Click
        AddHandler CheckBox3.Click, AddressOf OptionCheckBox_Click
        AddHandler Button4.Click, AddressOf Button4_Click
    End Sub

    ' ExcelHelper.ProcessForm stands in no file.
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        ExcelTools.ExcelHelper.ProcessForm(Me)
    End Sub

End Class
