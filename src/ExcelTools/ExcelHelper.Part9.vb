Imports EXCEL必备工具箱

Namespace Global.ExcelTools
Partial Module ExcelHelper

    ''' <summary>The owner a tool window is given so that it stays above Excel: Excel's main window
    ''' when it is a form of this process, else Nothing (no owner).</summary>
    Public Function GetOwnerForm(ByVal form As Form) As Form
        Return TryCast(Control.FromHandle(New IntPtr(ExcelApp.Hwnd)), Form)
    End Function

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
