' Relabels the new-item fields and sets NewJS according to which of three option buttons is
' checked, then reruns the calculation when a source folder is set.
Partial Public Class ToolboxForm13
    Inherits Form

    ''' <summary>
    ''' Each option is tested in its own If, so if several are checked the later block's captions
    ''' overwrite the earlier ones; with none checked, the labels stay unchanged.
    ''' </summary>
    Public Sub newTZ()
        If NewOption1.Checked Then
            newLabel1.Text = ResourceStrings.StringTable.GetString(555462)
            NewLabel2.Text = ResourceStrings.StringTable.GetString(555406)
            NewLabel6.Text = ResourceStrings.StringTable.GetString(559794)
            NewLabel4.Visible = True
            NewText3.Visible = True
            NewLabel5.Visible = True
            NewText4.Visible = True
            NewJS.Text = CStr(GetIndexedObject(555372))
        End If
        If NewOption2.Checked Then
            newLabel1.Text = CStr(GetIndexedObject(555462))
            NewLabel2.Text = ResourceStrings.StringTable.GetString(559808)
            NewLabel6.Text = ResourceStrings.StringTable.GetString(555696)
            NewLabel4.Visible = True
            NewText3.Visible = True
            NewLabel5.Visible = True
            NewText4.Visible = True
            NewJS.Text = ResourceStrings.StringTable.GetString(11050)
        End If
        If NewOption3.Checked Then
            newLabel1.Text = CStr(GetIndexedObject(559826))
            NewLabel2.Text = ResourceStrings.StringTable.GetString(555406)
            NewLabel6.Text = CStr(GetIndexedObject(559840))
            ' The third option hides both NewLabel4/NewText3 and NewLabel5/NewText4, and the other
            ' two options show them again.
            NewLabel4.Visible = False
            NewText3.Visible = False
            NewLabel5.Visible = False
            NewText4.Visible = False
            NewJS.Text = ResourceStrings.StringTable.GetString(555372)
        End If
        ' This runs after the captions are set, so the calculation sees the new mode; it is
        ' skipped while the source folder is blank.
        If ExcelTools.ExcelHelper.SourceFolder <> "" Then
            CalculateButtonClick(Me, New EventArgs())
        End If
    End Sub
End Class
