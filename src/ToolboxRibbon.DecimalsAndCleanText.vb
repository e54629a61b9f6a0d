' Ribbon button handlers for an Excel add-in. One rounds the numeric cells in a selection, one
' converts selected cells between text and numbers, and the rest open forms or call ExcelGlobals
' tools. Each handler first checks GetKeyState(17); a negative result opens a dialog carrying the
' clicked control's Tag instead of running the command. The two cell-editing handlers switch
' ScreenUpdating off before their loop and back on both after the loop and in the Catch block.
Imports Microsoft.Office.Tools.Ribbon
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Partial Public Class ToolboxRibbon
    Inherits RibbonBase

    Private Sub FormatSelectionDecimals(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        ' A negative key state only opens MessageDialog with the button's Tag. The handlers below
        ' repeat this guard.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim frm As New MessageDialog
            frm.Tag = sender.Tag
            frm.Show()
            Return
        End If

        Try

            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then MsgBox("EXCEL没有打开任何表！", MsgBoxStyle.Critical, "注意") : Return
            With ExcelTools.ExcelHelper.ExcelApp
                If TypeName(.Selection) <> "Range" Then MsgBox("你选择的不是单元格！", MsgBoxStyle.Critical, "注意") : Return
                '获取单元格范围      
                Dim myRange As Range = .Intersect(.Selection, .ActiveSheet.UsedRange)
                ' Intersecting with UsedRange keeps a whole-column selection from looping over
                ' empty rows. The result is Nothing when the selection lies wholly outside the
                ' used area.
                If myRange Is Nothing Then MsgBox("你选择的不是已使用的单元格，你可以先选择一个已使用区域。", MsgBoxStyle.Critical, "注意") : Return
                Dim i As String = InputBox("输入需要精确的小数点位，不输入0表示取整.本功能为了数据准确，将不保留无效的0，如40.0000会变为40", "", 2)
                If i = "" Then Return
                ' Val gives 0 for text like "abc", so such input rounds to whole numbers. A
                ' fractional entry is rounded when it becomes an Integer, e.g. "2.7" gives 3.
                Dim k As Integer = Val(i)
                If k < 0 Then MsgBox("位数需大于0", MsgBoxStyle.Critical, "注意") : Return
                .ScreenUpdating = False
                ExcelHelpers.RangeOps.ResetRange(myRange, 0)
                For Each c As Range In myRange
                    '如果不是数值，将跳过
                    If InStr("DoubleSingle", TypeName(c.Value)) <= 0 Then Continue For
                    If Left(c.Formula, 1) = "=" Then
                        ' The leading "=" is dropped and the rest is wrapped, e.g. "=A1*B1" with k
                        ' = 2 becomes "=ROUND(A1*B1,2)". Running the command again wraps it a
                        ' second time.
                        i = c.Formula
                        i = Right(i, Len(i) - 1)
                        c.Formula = "=ROUND(" & i & "," & k & ")"
                    Else
                        Dim z As Double
                        ' Constants are overwritten by their rounded value, so the dropped digits
                        ' are lost.
                        z = .WorksheetFunction.Round(c.Value, k)
                        c.Value = z
                    End If
                    If k = 0 Then
                        c.NumberFormatLocal = "G/通用格式"
                    Else
                        ' Builds k zeros for the format, e.g. k = 3 gives "0.000".
                        i = New String("0", k)
                        c.NumberFormatLocal = "0." & i
                    End If
                Next
                .ScreenUpdating = True
            End With
            ShowStatusMessage("已完成处理")
            MsgBox("已完成精确单元格", MsgBoxStyle.Information, "注意")
        Catch ex As Exception
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            MsgBox(ex.Message, MsgBoxStyle.Information, "注意")
        End Try
    End Sub

    Private Sub ShowTaggedSettingsForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim frm As New MessageDialog
            frm.Tag = sender.Tag
            frm.Show()
            Return
        End If
        Dim myform As New SettingsForm
        myform.Show()
    End Sub

    Private Sub CleanSelectedText(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim frm As New MessageDialog
            frm.Tag = sender.Tag
            frm.Show()
            Return
        End If

        Try

            With ExcelTools.ExcelHelper.ExcelApp

                Dim activeSheet As Worksheet = .ActiveSheet
                If TypeName(.Selection) <> "Range" Then Return
                Dim myRange As Range = AddInHost.ExcelGlobals.TrimRange(.Selection, 3)
                If myRange Is Nothing Then Return
                ' The style adds AbortRetryIgnore (2) and OkCancel (1) to get 3, the Yes/No/Cancel
                ' button set. So the answer is Yes, No or Cancel.
                Dim answer As Integer = MsgBox("强制自动把选择区域内的文本内容转为数字", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "提示")
                If answer = MsgBoxResult.Cancel Then Return
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
                ExcelHelpers.RangeOps.ResetRange(myRange, 0)
                For Each c As Range In myRange
                    Dim d As Object = c.Value
                    ' Yes turns text into numbers. Non-text cells get their current value written
                    ' back through Formula, which replaces a formula with its result.
                    If answer = MsgBoxResult.Yes Then
                        If TypeName(d) <> "String" Then
                            c.Formula = c.Value
                            Continue For
                        End If
                        ' Clean and Trim strip non-printing characters and spaces before the
                        ' numeric test. Text that is still not numeric stays as it was.
                        d = ExcelTools.ExcelHelper.ExcelApp.WorksheetFunction.Clean(d)
                        d = Trim(d)
                        If Not IsNumeric(d) Then Continue For
                        ' Commas are removed only after IsNumeric accepts the text, and CDbl reads
                        ' the rest, so "1,234.5" becomes 1234.5.
                        d = Replace(d, ",", "", 1, -1)
                        c.Value = CDbl(d)
                    Else
                        ' No goes the other way: numbers are concatenated with an empty string to
                        ' give their text form.
                        If IsNumeric(d) Then
                            c.Value = "" & d
                        Else
                            c.Formula = c.Value
                        End If
                    End If
                Next
            End With
            ' Restored here and in the Catch, so an error inside the loop does not leave screen
            ' updating off.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ShowStatusMessage("已完成")
        Catch ex As Exception
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            MsgBox(ex.Message, MsgBoxStyle.Information, "注意")
        End Try
    End Sub

    Private Sub LaunchToolForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim frm As New MessageDialog
            frm.Tag = sender.Tag
            frm.Show()
            Return
        End If

        ' After the guard, the work is handed to ExcelGlobals.LaunchTool.
        AddInHost.ExcelGlobals.LaunchTool()
    End Sub


    Private Sub ShowFormWithTag(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim frm As New MessageDialog
            frm.Tag = sender.Tag
            frm.Show()
            Return
        End If

        AddInHost.ExcelGlobals.ShowToolWindow()
    End Sub

    Private Sub RunAndShowForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim frm As New MessageDialog
            frm.Tag = sender.Tag
            frm.Show()
            Return
        End If

        AddInHost.ExcelGlobals.RunTool()
    End Sub

    Private Sub ShowReportForm2(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim frm As New MessageDialog
            frm.Tag = sender.Tag
            frm.Show()
            Return
        End If
        ' Show does not wait for the form to close, so each click opens another ReportForm3.
        Dim myform As New ReportForm3
        myform.Show()

    End Sub

    Private Sub ShowHelpForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        ' The guard is inverted here. A non-negative key state opens HelpForm, and a negative one
        ' opens ToolForm with the Tag rather than MessageDialog.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim myform As New HelpForm
            myform.Show()
            Return
        End If
        Dim frm As New ToolForm
        frm.Tag = sender.Tag
        frm.Show()
    End Sub

    Private Sub ShowAboutForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim frm As New MessageDialog
            frm.Tag = sender.Tag
            frm.Show()
            Return
        End If

        Dim myform As New AboutForm()
        myform.Show()
    End Sub

End Class
