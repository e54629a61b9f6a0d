' Out of the build (README names it): the pieces of ExcelToolboxForm19 whose targets stand in no
' file under any name. Moved unchanged from ExcelToolboxForm19.LocateByTab.vb and ExcelToolboxForm19.Handlers.vb.
Partial Public Class ExcelToolboxForm19

    ' From LocateByActiveTab (ExcelToolboxForm19.LocateByTab.vb): the colour, regular-expression and quick-jump
    ' tabs' jobs, 按颜色定位, 按正则表达式定位 and 快速跳转, stand in no file.
    Private Sub LocateByMissingTabs()
        If TabControl1.SelectedIndex = 1 Then
            Call 按颜色定位()
        End If
        If TabControl1.SelectedIndex = 2 Then
            Call 按正则表达式定位()
        End If
        If TabControl1.SelectedIndex = 3 Then
            Call 快速跳转()
        End If
    End Sub

    ' ExcelToolboxForm19.Handlers.vb: RegExTest stands in no file (its link ZZ_TestTool stays unwired).
    Private Sub OpenRegexTester(sender As Object, e As LinkLabelLinkClickedEventArgs)
        ' Show is modeless, so each click opens another tester window without blocking this
        ' form.
        Call New RegExTest().Show()
    End Sub

End Class
