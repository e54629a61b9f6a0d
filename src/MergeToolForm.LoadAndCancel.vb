' Saves TabControl1's selected index as a setting on load unless _isLoaded is set, and closes the
' form from either button.
Partial Public Class MergeToolForm
    Inherits Form

    Public WithEvents ApplyCheckBox As CheckBox

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If Not _isLoaded Then
            ' The setting name comes from the string table, and the index passes through
            ' TypedStringConversion before it is written.
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(537158), TypedStringConversion.Invoke(IndexAndPositionReader.Invoke(TabControl1, IndexAndPositionReader.SelectedIndex), TypedStringConversion.ValueSlot))
        End If
    End Sub

    Private Sub OnCancelClick(ByVal sender As Object, ByVal e As EventArgs) Handles Command2.Click, Button2.Click
        ' Command2 and Button2 both route here.
        FormMethodRunner.Invoke(Me, FormMethodRunner.Close)
    End Sub

End Class
