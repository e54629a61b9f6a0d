Imports EXCEL必备工具箱

Namespace Global.ExcelTools
Partial Module ExcelHelper

    ''' <summary>A cell's value turned to a number (toNumber) or kept as text, as the 文本数字转数字 tool
    ''' (ConverterForm) turns it; error values give Nothing.</summary>
    Public Function ConvertValue(ByVal value As Object, ByVal toNumber As Boolean) As Object
        Return ConverterForm.ConvertValue(value, toNumber)
    End Function

End Module
End Namespace
