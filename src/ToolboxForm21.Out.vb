' Kept out of the build: the job the process button and menu item start, ProcessItem, stands in no
' file under any name, nor does ExcelHelper.ApplyToForm; the opening prefill compares with
' ResolveStringValue and GetDefaultValue, declared nowhere.
Partial Public Class ToolboxForm21
    Private Sub OnInputSubmit(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim inputText As String
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
        ' Val reads only a leading number and gives 0 for empty or non-numeric text, so a missing
        ' value opens the first tab; "2" opens the third.
        Me.RenameTabControl.SelectedIndex = CInt(Val(ExcelTools.ExcelHelper.ReadSetting(ResourceLoader.StringResources.GetString(473312))))
        inputText = CStr(ResolveStringValue(GetResourceText(19518)))
        If inputText <> "" Then
            ' Prefill happens only when the entered text equals the GetDefaultValue result;
            ' anything else leaves the boxes as they are.
            If CStr(GetDefaultValue()).Equals(inputText) Then
                ' Both boxes get the same text.
                Me.ApplyTextBox.Text = inputText
                Me.ML_tML.Text = inputText
            End If
        End If
        _cachedState = False
    End Sub
    Private Sub ProcessButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ProcessItem(Me)
    End Sub
    Private Sub HelperButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ExcelTools.ExcelHelper.ApplyToForm(Me)
    End Sub
    Private Sub ProcessMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ProcessItem(Me)
    End Sub
End Class
