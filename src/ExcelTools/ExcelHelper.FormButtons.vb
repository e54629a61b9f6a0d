Imports EXCEL必备工具箱

Namespace Global.ExcelTools
Partial Module ExcelHelper

    ''' <summary>The shape-cells form's 仅当前选区 button: its OK job limited to the current selection.</summary>
    Public Sub RunSelectionAction(ByVal form As ExcelToolboxForm20)
        form.FirstWorksheetRadio.Checked = True
        form.Button1.PerformClick()
    End Sub

End Module
End Namespace

Namespace Global.ExcelTools
Partial Module ExcelHelper

    ''' <summary>The page-setup form's OK button: its settings applied to the sheets it names.</summary>
    Public Sub ApplyPageSettings(ByVal form As ExcelToolboxForm14)
        form.ApplyToSheets()
    End Sub

End Module
End Namespace
