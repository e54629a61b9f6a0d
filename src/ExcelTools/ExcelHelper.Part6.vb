Imports EXCEL必备工具箱

Namespace Global.ExcelTools
Partial Module ExcelHelper

    ''' <summary>The window a tool form is shown over: the active form, unless that is the tool itself.</summary>
    Public Function GetOwnerForm(ByVal form As Form) As Form
        Dim active As Form = Form.ActiveForm
        If active Is form Then Return Nothing
        Return active
    End Function

    ''' <summary>After a tool failed: Excel redraws, alerts, runs events and shows its cursor and status bar again.</summary>
    Public Sub RestoreExcelState()
        ExcelApp.ScreenUpdating = True
        ExcelApp.DisplayAlerts = True
        ExcelApp.EnableEvents = True
        ExcelApp.Cursor = Excel.XlMousePointer.xlDefault
        ExcelApp.StatusBar = False
    End Sub

    ''' <summary>The last row in use on a sheet: in the given column, or over all columns when it is 0.</summary>
    Public Function GetLastRow(ByVal sheet As Excel.Worksheet, ByVal column As Integer) As Integer
        If column = 0 Then
            Dim used As Excel.Range = sheet.UsedRange
            Return used.Row + used.Rows.Count - 1
        End If
        Return sheet.Cells(sheet.Rows.Count, column).End(Excel.XlDirection.xlUp).Row
    End Function

End Module
End Namespace
