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

    Friend Sub SetFreezePanes(window As Object, value As Boolean)
        DirectCast(window, Excel.Window).FreezePanes = value
    End Sub

    ''' <summary>Redraws the task pane after the sheets changed.</summary>
    Public Sub 刷新导航()
        If TaskPaneHost IsNot Nothing Then TaskPaneHost.Refresh()
    End Sub

    ''' <summary>
    ''' Takes the row-and-column highlight rules (防止看错行, added to every sheet on Excel 2013 and
    ''' later) out of the workbook, so that they are not saved with it. A rule is the add-in's own
    ''' when its Formula1 is one of the highlighter's three formulas.
    ''' </summary>
    Public Sub Clear2013FZKCH(ByVal Wb As Excel.Workbook)
        Dim own() As String = {StringTable.GetString(35436), StringTable.GetString(35476), StringTable.GetString(35522)}
        For Each sht As Excel.Worksheet In Wb.Worksheets
            If Not sht.ProtectContents Then
                Dim FCs As Excel.FormatConditions = sht.Cells.FormatConditions
                For i = FCs.Count To 1 Step -1
                    Dim fc As Excel.FormatCondition = FCs.Item(i)
                    If fc.Type = Excel.XlFormatConditionType.xlExpression AndAlso own.Contains(CStr(fc.Formula1)) Then fc.Delete()
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' The initial of a double-byte character, by its GB2312 code: section and position, two
    ''' digits each (see GetCodeInitial).
    ''' </summary>
    Friend Function ConvertCharacter(character As String) As String
        Dim bytes = System.Text.Encoding.GetEncoding(936).GetBytes(character)
        If bytes.Length < 2 Then Return character
        Return GetCodeInitial((bytes(0) - 160) * 100 + (bytes(1) - 160))
    End Function

    ' The toolbox's two queued actions; no work is known for them.
    Private Sub RunFirstAction()
    End Sub

    Private Sub RunSecondAction()
    End Sub
End Module
End Namespace
