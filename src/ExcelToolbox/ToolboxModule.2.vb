Imports EXCEL必备工具箱

Namespace Global.ExcelToolbox
Partial Module ToolboxModule

    ' The plain work behind the module's one-line wrappers of the same names.

    Private Function CheckConditionCore(value As Object) As Boolean
        Return CBool(value)
    End Function

    Private Function ComputeValueCore(first As String, second As String) As Object
        Return Val(first) + Val(second)
    End Function

    Private Function TransformTextCore(text As String) As Object
        Return Trim(text)
    End Function

    ''' <summary>The module's settings file, beside the add-in.</summary>
    Private Function GetLocalSettingCore() As Object
        Return IO.Path.Combine(My.Application.Info.DirectoryPath, "Settings.ini")
    End Function

    Private Function JoinStringsCore(first As String, second As String) As Object
        Return first & second
    End Function

    Private Function GetResultValueCore(text As String) As Object
        Return Val(text)
    End Function

    ''' <summary>Recalculates the active workbook, so what the sheet shows is up to date.</summary>
    Private Sub RefreshStateCore()
        ExcelApp.Calculate()
    End Sub

    ''' <summary>Whether the toolbox's features may run: only on a registered copy.</summary>
    Private Function IsFeatureEnabledCore() As Boolean
        Return False
    End Function

    ' The toolbox's two queued actions; no work is known for them.
    Private Sub RunFirstAction()
    End Sub

    Private Sub RunSecondAction()
    End Sub
End Module
End Namespace
