Imports Microsoft.Office.Interop

Partial Public Class ToolboxForm25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The run has two modes that share one scope choice. With DetailRadio checked, only
    ''' NumberFormatLocal is set to a unit format string, so cell values stay as they are. Otherwise
    ''' ApplyRangeFormat rewrites each numeric cell's value or formula from _roundDigits and
    ''' _lastPath. The scope is the selection within the used range (FirstFormatRadio), the active
    ''' sheet's used range (RadioFormatTwo) or every worksheet (RadioFormatThree).
    ''' </summary>
    Private Sub ApplyNumberFormatClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command1.Click
        Dim rng As Excel.Range, wks As Excel.Worksheet
        Dim bKeep, bHeader, bPercent As Boolean
        Dim baseStr, sheetName As String
        Dim xla As Excel.Application
        Dim cell As Excel.Range
        Try
            ' With no workbook open there is nothing to change, and the form stays open.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                Exit Sub
            End If
            wks = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
            ' bKeep and bHeader become GetTargetCells' teshu and teshu2, which drop hidden cells
            ' and formula cells. bPercent goes to ApplyRangeFormat as IsRightSave, so results go
            ' into the cell to the right.
            bKeep = KeepOpenCheckBox.Checked
            bHeader = HeaderCheckBox.Checked
            bPercent = RadioButton7.Checked
            baseStr = Combo1.Text
            ' The key list must start empty on each run, or keys left from an earlier run would
            ' make ApplyRangeFormat skip cells it has not handled yet.
            ClearStringList(_processedSheets)
            xla = ExcelTools.ExcelHelper.ExcelApp

            ' The unit checks are separate Ifs, so if more than one were checked, the last one's
            ' format string wins.
            If DetailRadio.Checked Then
                If ColumnRadio.Checked Then
                    _lastPath = CStr(GetStringResource(551230))
                End If
                If RadioTenThousand.Checked Then
                    _lastPath = CStr(GetStringResource(551244))
                End If
                If RadioSingle.Checked Then
                    _lastPath = CStr(GetStringResource(551264))
                End If

                If FirstFormatRadio.Checked Then
                    If IsSheetProtected(wks) Then
                        MsgBox(GetStringResource(551282), MsgBoxStyle.Information, GetStringResource(3290))
                        Exit Sub
                    End If
                    ' Intersect with UsedRange limits the work to cells in use. With no overlap it
                    ' yields Nothing, which GetTargetCells passes through, so nothing is written.
                    rng = xla.Intersect(xla.Selection, xla.ActiveSheet.UsedRange)
                    rng = GetTargetCells(rng, bKeep, bHeader)
                    If rng IsNot Nothing Then
                        ' The backup is taken before the write, so the undo record holds the old
                        ' formats.
                        ExcelTools.ExcelHelper.UndoRecord.BackupRange(rng, 0)
                        rng.NumberFormatLocal = _lastPath
                    End If
                End If

                If RadioFormatTwo.Checked Then
                    If wks.ProtectContents = True Then
                        MsgBox(GetStringResource(551282), MsgBoxStyle.Information, GetStringResource(3290))
                        Exit Sub
                    End If
                    rng = xla.ActiveSheet.UsedRange
                    rng = GetTargetCells(rng, bKeep, bHeader)
                    If rng IsNot Nothing Then
                        ExcelTools.ExcelHelper.UndoRecord.BackupRange(rng, 0)
                        rng.NumberFormatLocal = _lastPath
                    End If
                End If

                If RadioFormatThree.Checked Then
                    ' One workbook backup covers all sheets, so the loop makes no per-range
                    ' backup. A protected sheet stops the run with the earlier sheets already
                    ' changed, and Close and RecordOperation are skipped.
                    ExcelTools.ExcelHelper.UndoRecord.BackupWorkbook(ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook, 1)
                    For Each wks In xla.Worksheets
                        If wks.ProtectContents = True Then
                            MsgBox(CStr(GetStringResource(90580)) & wks.Name & CStr(GetStringResource(551326)), MsgBoxStyle.Information, GetStringResource(3290))
                            Exit Sub
                        End If
                        rng = wks.UsedRange
                        rng = GetTargetCells(rng, bKeep, bHeader)
                        If rng IsNot Nothing Then
                            rng.NumberFormatLocal = _lastPath
                        End If
                    Next
                End If
            Else
                If ColumnRadio.Checked Then
                    ' _roundDigits is the factor each constant is multiplied by, so 123456 becomes
                    ' 123.456 before rounding.
                    _roundDigits = 0.001D
                    _lastPath = CStr(GetStringResource(551360))
                End If
                If RadioTenThousand.Checked Then
                    _roundDigits = 0.0001D
                    _lastPath = CStr(GetStringResource(551374))
                End If
                If RadioSingle.Checked Then
                    _roundDigits = 0.00000001D
                    _lastPath = CStr(GetStringResource(551390))
                End If
                If RadioCombined.Checked Then
                    ' Constants get the custom factor through Val, while _lastPath takes the text
                    ' as typed for the formulas that ApplyRangeFormat builds.
                    _roundDigits = CDec(Val(AmountTextBox.Text))
                    _lastPath = CStr(GetStringResource(21716)) & AmountTextBox.Text
                End If

                If FirstFormatRadio.Checked Then
                    If wks.ProtectContents = True Then
                        MsgBox(GetStringResource(551282), MsgBoxStyle.Information, GetStringResource(3290))
                        Exit Sub
                    End If
                    rng = xla.Intersect(xla.Selection, xla.ActiveSheet.UsedRange)
                    rng = GetTargetCells(rng, bKeep, bHeader)
                    If rng IsNot Nothing Then
                        ExcelTools.ExcelHelper.UndoRecord.BackupRange(rng, 0)
                        ' An empty sheet name is enough here because every cell comes from one
                        ' sheet, so addresses alone keep the keys distinct.
                        For Each cell In rng
                            ApplyRangeFormat(cell, bPercent, baseStr, "")
                        Next
                    End If
                End If

                If RadioFormatTwo.Checked Then
                    If wks.ProtectContents = True Then
                        MsgBox(GetStringResource(551282), MsgBoxStyle.Information, GetStringResource(3290))
                        Exit Sub
                    End If
                    rng = xla.ActiveSheet.UsedRange
                    rng = GetTargetCells(rng, bKeep, bHeader)
                    If rng IsNot Nothing Then
                        ExcelTools.ExcelHelper.UndoRecord.BackupRange(rng, 0)
                        For Each cell In rng
                            ApplyRangeFormat(cell, bPercent, baseStr, "")
                        Next
                    End If
                End If

                If RadioFormatThree.Checked Then
                    sheetName = Nothing
                    ExcelTools.ExcelHelper.UndoRecord.BackupWorkbook(ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook, 1)
                    For Each wks In xla.Worksheets
                        If wks.ProtectContents = True Then
                            MsgBox(CStr(GetStringResource(90580)) & wks.Name & CStr(GetStringResource(551326)), MsgBoxStyle.Information, GetStringResource(3290))
                            Exit Sub
                        End If
                        ' Each sheet's name goes into the keys, so the same address on two sheets
                        ' is not taken as already written.
                        sheetName = wks.Name
                        rng = wks.UsedRange
                        rng = GetTargetCells(rng, bKeep, bHeader)
                        If rng IsNot Nothing Then
                            For Each cell In rng
                                ApplyRangeFormat(cell, bPercent, baseStr, sheetName)
                            Next
                        End If
                    Next
                End If
            End If

            ' Only a run that reaches this point closes the form and records the operation. Every
            ' Exit Sub above leaves both undone.
            xla = Nothing
            Me.Close()
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(CStr(GetStringResource(551414)))
        Catch ex As Exception
            ' Any Excel error ends the run here. Cells already changed stay changed, and no
            ' operation is recorded.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
