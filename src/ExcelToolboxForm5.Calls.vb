' The form's own accessors that its handlers call under these names.
Partial Public Class ExcelToolboxForm5

    ''' <summary>Hidden text by number: an opaque token (see HiddenStrings.vb), nothing decoded.</summary>
    Private Shared Function GetSupportValue(ByVal id As Integer) As String
        Return ResourceStrings.StringTable.GetString(id)
    End Function

    ''' <summary>The setting saved under this key (the selected tab that OnApplyClick saves).</summary>
    Private Shared Function ResolveRange(ByVal key As String) As String
        Return ExcelTools.ExcelHelper.ReadSetting(key)
    End Function

    Private Shared Function GetCgHllzControl(ByVal form As ExcelToolboxForm5) As CheckBox
        Return form.HighlightCheckBox
    End Function

    Private Shared Function GetZhBthsControl(ByVal form As ExcelToolboxForm5) As NumericUpDown
        Return form.AltRowsUpDown
    End Function

    Private Shared Function GetZhHlkzControl(ByVal form As ExcelToolboxForm5) As CheckBox
        Return form.AltKeepCheckBox
    End Function

    Private Shared Function GetRangeRow(ByVal cell As Excel.Range) As Integer
        Return cell.Row
    End Function

    Private Shared Function GetRangeColumn(ByVal cell As Excel.Range) As Integer
        Return cell.Column
    End Function

    Private Shared Sub ActivateWorksheet(ByVal sheet As Excel.Worksheet)
        sheet.Activate()
    End Sub

    Private Shared Sub ShowMessage(ByVal text As String)
        MsgBox(text, MsgBoxStyle.Information, ExcelTools.ExcelHelper.msgTitle)
    End Sub

End Class
