''' <summary>
''' Ribbon button handlers, each of which forwards a click to a workbook routine or recolours part
''' of the active sheet. The refresh and export handlers switch Excel to manual calculation with
''' events off, run their routine, then restore automatic calculation, events and screen updating
''' before showing a completion message. The other routine handlers call their routine directly and
''' leave Excel's settings as they are. The last two handlers use the same area rule on the active
''' sheet, one applying fill colour index 39 and the other index 0, and report any runtime error in
''' a message box.
''' </summary>
Public Class ToolboxRibbon

    Private Sub RefreshButton_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles RefreshButton.Click
        ' Calculation and events are switched off before the call, so edits made by the routine do
        ' not set off recalculation or event handlers partway through.
        With Application
            .Calculation = -4135  '设置计算模式为手工计算
            .EnableEvents = False  '禁用事件
        End With

        Call 保留文本()

        ' These settings are restored only when the routine returns normally, because this handler
        ' has no error handling.
        With Application
            .ScreenUpdating = True '开启屏幕刷新
            .Calculation = -4105  '计算模式恢复自动
            .EnableEvents = True  '启用事件
        End With
        MsgBox("操作完毕！")
    End Sub

    ''' <summary>
    ''' Same pattern as the refresh handler, only the called routine differs.
    ''' </summary>
    Private Sub ExportButton_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles ExportButton.Click
        With Application
            .Calculation = -4135  '设置计算模式为手工计算
            .EnableEvents = False  '禁用事件
        End With

        Call 金额正3()

        With Application
            .ScreenUpdating = True '开启屏幕刷新
            .Calculation = -4105  '计算模式恢复自动
            .EnableEvents = True  '启用事件
        End With
        MsgBox("操作完毕！")

    End Sub

    ''' <summary>
    ''' Handlers from here on call their routine without touching calculation or event settings.
    ''' </summary>
    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles PrintButton.Click
        Call 删除重复项()
    End Sub

    Private Sub AsciiButton_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles AsciiButton.Click

        Call ASCII对应字符()
    End Sub

    Private Sub ImportButton_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles ImportButton.Click
        Call 训齐字段码()
    End Sub

    ''' <summary>
    ''' The Handles clause, not the method name, decides which control runs this.
    ''' </summary>
    Private Sub RunPrintAction(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles ConvertButton.Click
        Call 人员上码到员()
    End Sub

    Private Sub RunChartAction(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles ShareSplitButton.Click
        Call 复制快捻()
    End Sub

    Private Sub RunSettingsAction(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles PreviewButton.Click
        Call 快捻区域()
    End Sub

    Private Sub RunScreenAction(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles PrintPreviewButton.Click
        Call 快捻全部()
    End Sub

    Private Sub SecondActionButton2_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles SecondActionButton2.Click
        Dim xx, yy, zz As String
        On Error GoTo ERR

        xx = ""
        ' The workbook must hold at least two sheets, or nothing is coloured.
        If Sheets.Count < 2 Then

            MsgBox("请先建立一个同表头工作表！", vbCritical)
            Exit Sub
        Else
            ' The cell count picks the area: a used range of A1:B5 has 10 cells, so columns A
            ' through AH are filled, while A1:C4 has 12, so only that block is filled.
            If ActiveSheet.UsedRange.Count < 11 Then
                Range("A:AH").Interior.ColorIndex = 39
            Else
                zz = CStr(ActiveSheet.UsedRange.Address)
                ' The range is the used area's own address, e.g. "$A$1:$F$20".
                yy = zz
                Range(yy).Interior.ColorIndex = 39
            End If
        End If
        Exit Sub
' Any runtime error in the body jumps here.
ERR:
        xx = "请使用标准EXCEL执行本项工作！"

        MsgBox(xx, vbCritical)
    End Sub

    Private Sub RunExportAction(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles MBTY.Click
        Dim xx, yy, zz As String
        On Error GoTo ERR
        xx = ""
        If Sheets.Count < 2 Then

            MsgBox("请先建立一个同表头工作表！", vbCritical)
            Exit Sub
        Else

            ' The same two-sheet check and area rule as the previous handler, so both handlers
            ' always act on the same cells.
            If ActiveSheet.UsedRange.Count < 11 Then

                Range("A:AH").Interior.ColorIndex = 0


            Else
                zz = CStr(ActiveSheet.UsedRange.Address)
                yy = zz

                Range(yy).Interior.ColorIndex = 0

            End If

        End If
        Exit Sub
ERR:
        xx = "请使用标准EXCEL执行本项工作！"

        MsgBox(xx, vbCritical)
    End Sub
End Class
