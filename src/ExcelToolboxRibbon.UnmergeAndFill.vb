' Ribbon click handlers for an Excel add-in: one unmerges merged cells in the selection and fills
' each of their cells with the content of its top-left cell, and the others open forms. Every
' handler first calls GetKeyState(17). When that value is not negative it does its normal work,
' and otherwise it shows a MessageDialog instead. Each form or dialog it opens gets the clicked
' control's Tag.
Imports Microsoft.Office.Tools.Ribbon
Imports Microsoft.Office.Interop
Imports AppHost
Imports ExcelHelpers
Partial Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase
#Region "分析与检查"
    Private Sub UnmergeAndFill(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Try
                Dim Rng As Excel.Range
                Dim OtherAddress As String
                Dim OtherRange() As String
                Dim OtherCode As String
                Dim xldefaultformat As String = ""
                Dim xlApp As Excel.Application = ExcelTools.ExcelHelper.ExcelApp
                With xlApp
                    Dim mysheet As Excel.Worksheet
                    mysheet = CType(.ActiveSheet, Excel.Worksheet)
                    ' sheetnotjg decides whether the active sheet counts as a data sheet, and the
                    ' routine stops before touching anything if it does not.
                    If sheetnotjg(mysheet) Then
                        MsgBox("请在数据表里面操作.", MsgBoxStyle.Information, Msgex)
                        Exit Sub
                    End If
                    If TypeName(.Selection) <> "Range" Then Exit Sub
                    ' Clipping the selection to UsedRange keeps whole-row or whole-column
                    ' selections from scanning every cell of the sheet. With no overlap Intersect
                    ' gives Nothing and the routine ends.
                    Rng = .Intersect(DirectCast(.Selection, Excel.Range), mysheet.UsedRange)
                    If Rng Is Nothing Then Exit Sub
                    SheetTools.MergeFit(Rng, 0)
                    ' Slot 0 is never used and the last slot always stays empty, ready for the
                    ' next address, so filled entries run from 1 to UBound-1. For example, finding
                    ' A1:A3 and B1:B2 leaves UBound at 3, with the two addresses in slots 1 and 2.
                    ReDim OtherRange(0 To 1)
                    For Each cell As Excel.Range In Rng
                        If CBool(cell.MergeCells) Then
                            OtherAddress = cell.MergeArea.Address(False, False)
                            Dim exist As Boolean = False
                            ' Every cell of a merged block reports the same MergeArea address, so
                            ' this check stops a block from being recorded once for each of its
                            ' cells.
                            For i As Integer = 1 To UBound(OtherRange)
                                If OtherRange(i) = OtherAddress Then
                                    exist = True
                                    Exit For
                                End If
                            Next
                            If exist = False Then
                                OtherRange(UBound(OtherRange)) = OtherAddress
                                ReDim Preserve OtherRange(0 To UBound(OtherRange) + 1)
                            End If
                        End If
                    Next
                    ' A UBound of 1 means no merged block was found in the clipped selection.
                    If UBound(OtherRange) = 1 Then
                        MsgBox("不要选中空单元格或整行整列操作。", MsgBoxStyle.Information, Msgex)
                        Exit Sub
                    End If
                    For i As Integer = 1 To UBound(OtherRange) - 1
                        Rng = .Range(OtherRange(i))
                        ' The formula is read before unmerging because only the top-left cell of a
                        ' merged block holds content.
                        OtherCode = Rng.Cells(1).Formula
                        ' If the block mixes number formats, TryCast yields Nothing. In VB's
                        ' string comparison Nothing equals "", so the check below then skips
                        ' restoring the format.
                        xldefaultformat = TryCast(Rng.NumberFormatLocal, String)
                        Rng.NumberFormatLocal = "#"
                        Rng.UnMerge()
                        For Each cell As Excel.Range In Rng
                            ' The same formula text is written to every cell, so relative
                            ' references do not shift. For example, =B1 in merged A1:A3 becomes
                            ' =B1 in each of A1, A2 and A3.
                            cell.Formula = OtherCode
                        Next
                        If xldefaultformat <> "" Then
                            Rng.NumberFormatLocal = xldefaultformat
                        End If
                    Next
                    xlApp = Nothing
                    SheetTools.fStatusText("撤销的步骤过多后可能丢失撤销信息")
                End With
            Catch ex As Exception
                ' Any COM error stops the loop partway, and blocks already processed stay
                ' unmerged.
                MsgBox(ex.Message, MsgBoxStyle.Information, Msgex)
            End Try
        Else
            Dim xx As New MessageDialog()
            xx.Tag = sender.Tag
            xx.Show()
        End If
    End Sub
    Private Sub OpenDataForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim xx As New HelpForm()
            xx.Tag = sender.Tag
            xx.Show()
        Else
            Dim aa As New MessageDialog()
            aa.Tag = sender.Tag
            aa.Show()
        End If
    End Sub
    Private Sub ShowOptionsAndData(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' ShowOptionsAndData and ShowSelectedOptions open OptionsForm2 in the same way, so the
            ' forms can tell them apart only through the Tag.
            Dim a As New OptionsForm2()
            a.Tag = sender.Tag
            a.Text = ""
            a.Show()
        Else
            Dim xx As New MessageDialog()
            xx.Tag = sender.Tag
            xx.Show()
        End If
    End Sub
    Private Sub ShowSelectedOptions(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim a As New OptionsForm2()
            a.Tag = sender.Tag
            a.Text = ""
            a.Show()
        Else
            Dim xx As New MessageDialog()
            xx.Tag = sender.Tag
            xx.Show()
        End If
    End Sub
    Private Sub OpenTitledOptions(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim xx As New OptionsForm2()
            xx.Tag = sender.Tag
            xx.Text = ""
            ' This handler also makes Frame2 visible before showing the form, unlike the other two
            ' OptionsForm2 handlers.
            xx.Frame2.Visible = True
            xx.Show()
        Else
            Dim aa As New MessageDialog()
            aa.Tag = sender.Tag
            aa.Show()
        End If
    End Sub
#End Region
#Region "关联引用功能区"
    Private Sub OpenReportForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim aa As New ReportForm()
            aa.Tag = sender.Tag
            aa.Show()
        Else
            Dim xx As New MessageDialog()
            xx.Tag = sender.Tag
            xx.Show()
        End If
    End Sub
    Private Sub OpenPreviewForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim aa As New PreviewForm2
            aa.Tag = sender.Tag
            aa.Show()
        Else
            Dim xx As New MessageDialog()
            xx.Tag = sender.Tag
            xx.Show()
        End If
    End Sub
    Private Sub CheckWorkbookAndSelect(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles MergeButton2.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' SelectionForm opens only when at least one workbook is open; otherwise a critical
            ' message is shown.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count <> 0 Then
                Dim xx As New SelectionForm()
                xx.Tag = sender.Tag
                xx.Show()
                Exit Sub
            Else
                MsgBox("未打开任何工作表!", MsgBoxStyle.Critical, Msgex)
            End If
        Else
            Dim aa As New MessageDialog()
            aa.Tag = sender.Tag
            aa.Show()
        End If
    End Sub
#End Region

End Class
