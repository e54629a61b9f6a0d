' Ribbon button handlers, each of which first checks GetKeyState(17); on a negative result it
' opens a MessageDialog carrying the clicked control's tag instead of running its feature.
' Otherwise a handler opens a form, calls an AddInHost.AddInState routine, or rewrites the numeric
' cells of the selection. Both cell routines follow one order: clip the selection to the active
' sheet, call ArrayFormulasFix on that range, rewrite the Double or Decimal cells, then call
' StartOrCloseDV.
Imports Microsoft.Office.Tools.Ribbon
Imports Microsoft.Office.Interop.Excel
Partial Public Class ToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    ''' <summary>
    ''' The shared shape: a non-negative GetKeyState(17) opens a new WorkItem, and a negative one
    ''' opens a MessageDialog whose Tag is the sender's tag.
    ''' </summary>
    Private Sub ShowFormWithTag(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim f As New WorkItem
            f.Show()

        Else
            Dim f As New MessageDialog
            f.Tag = sender.tag
            f.Show()
        End If
    End Sub

    ''' <summary>
    ''' Rounds each numeric cell in the selection to a chosen number of decimals and sets a matching
    ''' number format. Formulas are rewritten, while constants are replaced by their rounded values.
    ''' </summary>
    Private Sub RoundSelectedCells(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Try
                If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                    MsgBox("没有打开工作簿，不需要启用该功能。", MsgBoxStyle.Critical, "乾颐堂提示您！")
                    Exit Sub
                End If

                Dim rng As Range
                Dim n As String
                Dim d As Integer '设置保留小数
                With ExcelTools.ExcelHelper.ExcelApp

                    If TypeName(.Selection) <> "Range" Then MsgBox("请选择需修改通用数字格式的单元区域。", MsgBoxStyle.Critical, "乾颐堂提示您！") : Exit Sub
                    ' Intersect clips the selection to the active sheet's cells. Nothing means
                    ' there is no overlap, so the routine stops before prompting.
                    rng = .Intersect(.Selection, .ActiveSheet.Cells)
                    If rng Is Nothing Then MsgBox("选定区域全部为常规格式。", MsgBoxStyle.Critical, "乾颐堂提示您！") : Exit Sub

                    n = InputBox("将常规格式单元转换成通用数字格式，设置小数位数。", "设置小数位数", "2")
                    If n = "" Then Exit Sub '单击取消按钮，返回
                    ' Val reads only the leading number, so "abc" gives 0, and "2.7" becomes 3
                    ' once it is stored in the Integer d. Only negative values are rejected below.
                    d = Val(n) '提取输入的位数值
                    If d < 0 Then MsgBox("小数位数不能为负值。", MsgBoxStyle.Critical, "乾颐堂提示您！") : Exit Sub

                    .ScreenUpdating = False

                    ' Called once on the whole range, before any cell is changed.
                    SheetHelpers.SheetTools.ArrayFormulasFix(rng, 0)

                    Dim myCell As Range, num As Double
                    For Each myCell In rng
                        ' TypeName gives "Double" or "Decimal" for numbers, and InStr finds either
                        ' one in the search string. "String", "Boolean" and "Empty" are not found,
                        ' so those cells are skipped.
                        If InStr("Double Decimal", TypeName(myCell.Value)) > 0 Then '仅对数值型数据处理
                            If Left(myCell.Formula, 1) = "=" Then '对于公式用formula
                                n = myCell.Formula
                                n = Right(n, Len(n) - 1) '去除等号
                                ' The formula body, without its leading =, and the value of d are
                                ' placed between three resource strings to build the new formula.
                                myCell.Formula = Resources.Strings2.GetString(19364) & n & Resources.Strings2.GetString(19382) & d & Resources.Strings2.GetString(18198)
                            Else
                                ' Rounds constants in place: 3.14159 with d = 2 becomes 3.14.
                                num = .WorksheetFunction.Round(myCell.Value, d)
                                myCell.Value = num
                            End If
                            If d = 0 Then
                                myCell.NumberFormatLocal = "General" '不保留小数
                            Else
                                Dim s As String
                                ' For d = 3, s is "000", so the format becomes "0.000".
                                s = New String("0"c, d)
                                myCell.NumberFormat = "0." & s '设置通用数字格式保留的小数位数
                            End If
                        End If
                    Next myCell
                    .ScreenUpdating = True
                End With
                SheetHelpers.SheetTools.StartOrCloseDV("开启")
                MsgBox("所选区域（单元格）已经全部转换为通用数字格式。", MsgBoxStyle.Information, "乾颐堂提示您！")
            Catch ex As Exception
                ' Turns screen updating back on, since an error inside the loop would otherwise
                ' leave it switched off.
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                MsgBox(ex.Message, MsgBoxStyle.Information, "乾颐堂提示您！")
            End Try
        Else
            Dim f As New MessageDialog
            f.Tag = sender.tag
            f.Show()
        End If
    End Sub

    Private Sub ShowSelectedForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim o As New ResultForm
            o.Show()
        Else
            Dim o As New MessageDialog
            o.Tag = sender.tag
            o.Show()
        End If
    End Sub

    ''' <summary>
    ''' Asks a Yes/No/Cancel question and then rewrites the numeric cells of the selection according
    ''' to the answer. A non-range selection, or one with no overlap with the active sheet, ends the
    ''' routine without a message.
    ''' </summary>
    Private Sub ProcessSelectedCells(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Try
                With ExcelTools.ExcelHelper.ExcelApp '定义引用以简化书写。
                    If TypeName(.Selection) <> "Range" Then
                        Exit Sub '选定非单元区域，退出过程
                    End If

                    Dim rng As Range
                    rng = .Intersect(.Selection, .ActiveSheet.Cells)
                    If rng Is Nothing Then
                        Exit Sub
                    End If

                    Dim myCell As Range
                    Dim se As Integer
                    ' vbOKCancel (1) Or vbAbortRetryIgnore (2) gives 3, the Yes/No/Cancel button
                    ' set, so se is 6 for Yes, 7 for No, or vbCancel. Cancel returns before
                    ' ArrayFormulasFix runs.
                    se = MsgBox("请问您要向前补零吗？", vbOKCancel Or vbAbortRetryIgnore Or vbQuestion, "乾颐堂提示您！")
                    If se = vbCancel Then Exit Sub
                    Call SheetHelpers.SheetTools.ArrayFormulasFix(rng, 0)
                    ' On Yes, each numeric value is written back onto its own cell.
                    If se = 6 Then
                        For Each myCell In rng
                            If InStr("Double Decimal", TypeName(myCell.Value)) > 0 Then
                                myCell.Value = myCell.Value
                            End If
                        Next
                    End If

                    ' On No, each numeric cell is assigned a resource string concatenated with its
                    ' value.
                    If se = 7 Then
                        For Each myCell In rng
                            If InStr("Double Decimal", TypeName(myCell.Value)) > 0 Then
                                myCell.Value = Resources.Strings2.GetString(19666) & myCell.Value
                            End If
                        Next
                    End If

                End With
                ' Runs after either answer, with a different argument from the one
                ' RoundSelectedCells passes.
                SheetHelpers.SheetTools.StartOrCloseDV("关闭")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, "乾颐堂提示您！")
            End Try
        Else
            Dim f As New MessageDialog
            f.Tag = sender.tag
            f.Show()
        End If
    End Sub

    Private Sub ShowTaggedForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' ShowFeature runs only when the key check is non-negative, just as the AddInState
            ' calls below do.
            ShowFeature()
        Else
            Dim f As New MessageDialog
            f.Tag = sender.tag
            f.Show()
        End If
    End Sub

    Private Sub ResetTaggedForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            AddInHost.AddInState.ResetFeature()
        Else
            Dim f As New MessageDialog
            f.Tag = sender.tag
            f.Show()
        End If
    End Sub

    Private Sub ClearFormTag(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            AddInHost.AddInState.ClearFeature()
        Else
            Dim f As New MessageDialog
            f.Tag = sender.tag
            f.Show()
        End If
    End Sub
End Class
