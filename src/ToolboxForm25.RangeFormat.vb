' Converts numeric worksheet cells by a unit factor and a decimal setting, and keeps the option
' radio buttons consistent. ApplyRangeFormat reads one cell and writes either a rebuilt formula or
' a scaled, rounded value into that cell or the one to its right, then sets a number format chosen
' by the decimal setting. When writing to the right, _processedSheets records each written target
' so that later visits skip it. GetTargetCells narrows a selection to visible cells, constant
' cells or both before conversion. The radio handlers show or hide Label2 and Combo1, toggle
' RadioButton7 and RadioButton6, and rerun ConvertAndWrite; two of them do nothing while _isBusy
' is True.
Imports Microsoft.Office.Interop.Excel

Partial Class ToolboxForm25
    Inherits System.Windows.Forms.Form

    Public WithEvents RadioCombined As RadioButton
    Public WithEvents DetailRadio As RadioButton
    Public WithEvents GroupingRadio As RadioButton
    Public WithEvents Label2 As System.Windows.Forms.Label

#Region "转换的函数"
    ''' <summary>
    ''' Only numeric, non-empty values are converted, and other cells are left untouched. Any
    ''' exception is reported through MsgErr, so a cell may keep a value written before the failure.
    ''' </summary>
    Public Sub ApplyRangeFormat(ByRef R As Range, ByVal IsRightSave As Boolean, ByRef StrXSW As String, ByRef SHname As String)
        Dim zdz As String
        Dim ResultCell As Object
        Dim CurKey As String
        Dim NextKey As String
        Try
            Dim TargetCell As Range = R
            zdz = ""
            ResultCell = R.Value
            If IsNumeric(ResultCell) Then
                If ResultCell IsNot Nothing Then
                    If IsRightSave = True Then
                        TargetCell = R.Offset(0, 1)
                        ' Each key is the sheet name, a resource separator and the relative A1
                        ' address (for example B5), so the same address on two sheets gives two
                        ' different keys.
                        CurKey = SHname & GetStringResource(12522) & R.Address(False, False, XlReferenceStyle.xlA1)
                        NextKey = SHname & GetStringResource(12522) & TargetCell.Address(False, False, XlReferenceStyle.xlA1)
                        ' A cell that was written earlier as a right-hand target already holds a
                        ' result and is skipped. For example, converting A1 writes B1, and when B1
                        ' is visited it returns here instead of being converted again.
                        If _processedSheets.Contains(CurKey) Then
                            Return
                        End If
                        _processedSheets.Add(NextKey)
                    End If

                    zdz = CStr(R.Formula)
                    ' A formula is not scaled as a number. Its first character is removed, and the
                    ' rest is wrapped in a new formula built from two resources and _lastPath.
                    If zdz.StartsWith(ResourceLoader.StringResources.GetString(5196)) Then
                        zdz = Strings.Right(zdz, Len(zdz) - 1)
                        TargetCell.Formula = ResourceLoader.StringResources.GetString(551434) & zdz & GetStringResource(17132) & _lastPath
                    Else
                        ' _roundDigits is the unit's factor, not a digit count, as in the preview:
                        ' 123456789 * 0.0001 = 12345.6789, and rounding to 2 decimals gives
                        ' 12345.68.
                        ResultCell = ResultCell * _roundDigits
                        ' If StrXSW equals resource 161594, no rounding is done. Otherwise StrXSW
                        ' must convert to an integer digit count, or CInt throws and the catch
                        ' reports it.
                        If StrXSW <> ResourceLoader.StringResources.GetString(161594) Then
                            ResultCell = ExcelTools.ExcelHelper.ExcelApp.WorksheetFunction.Round(CDbl(ResultCell), CInt(StrXSW))
                        End If
                        TargetCell.Value = ResultCell
                    End If

                    ' If StrXSW matches none of these cases, the target keeps its existing number
                    ' format.
                    Select Case StrXSW
                        Case ResourceLoader.StringResources.GetString(161594)
                            TargetCell.NumberFormatLocal = GetStringResource(40498)
                        Case ResourceLoader.StringResources.GetString(11050)
                            TargetCell.NumberFormatLocal = ResourceLoader.StringResources.GetString(393072)
                        Case ResourceLoader.StringResources.GetString(11056)
                            TargetCell.NumberFormatLocal = GetStringResource(393106)
                        Case GetStringResource(5222)
                            TargetCell.NumberFormatLocal = ResourceLoader.StringResources.GetString(7756)
                        Case ResourceLoader.StringResources.GetString(28118)
                            TargetCell.NumberFormatLocal = ResourceLoader.StringResources.GetString(393188)
                        Case GetStringResource(28124)
                            TargetCell.NumberFormatLocal = ResourceLoader.StringResources.GetString(393260)
                    End Select
                End If
            End If
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
#End Region
#Region "记录选择状态"
    Private Sub OnRadioSheetChecked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupingRadio.CheckedChanged
        ' Returns at once while _isBusy is True, so changes made in code do not reset the
        ' dependent controls.
        If _isBusy = True Then
            Return
        End If
        If GroupingRadio.Checked = True Then
            Label2.Visible = True
            Combo1.Visible = True
            RadioButton7.Enabled = True
        Else
            Label2.Visible = False
            Combo1.Visible = False
            RadioButton7.Enabled = False
            ' Leaving grouping mode disables RadioButton7, so RadioButton6 is checked to avoid
            ' leaving a disabled option selected.
            RadioButton6.Checked = True
        End If
    End Sub
#End Region
#Region "窗体运行时的初始属性"
    ''' <summary>
    ''' CheckedChanged fires both for the radio that loses its check and for the one that gains it.
    ''' ConvertAndWrite can therefore run more than once per switch. Checking GroupingRadio here
    ''' also runs OnRadioSheetChecked.
    ''' </summary>
    Private Sub OnRadioGlobalChecked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColumnRadio.CheckedChanged, RadioTenThousand.CheckedChanged, RadioSingle.CheckedChanged, RadioCombined.CheckedChanged
        If RadioCombined.Checked = True Then
            GroupingRadio.Checked = True
        End If
        ConvertAndWrite()
    End Sub

    Private Sub OnApplyClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailRadio.CheckedChanged
        If _isBusy = True Then
            Return
        End If
        If DetailRadio.Checked = True Then
            ' Detail mode cannot be combined with RadioCombined. The user is warned and
            ' GroupingRadio is checked instead.
            If RadioCombined.Checked = True Then
                MsgBox("请选择使用本法后的保留位数？", MsgBoxStyle.Critical, "警 告")
                GroupingRadio.Checked = True
            End If
        End If

        If DetailRadio.Checked = True Then
            Label2.Visible = False
            Combo1.Visible = False
            RadioButton7.Enabled = False
            RadioButton6.Checked = True
        Else
            Me.Label2.Visible = True
            Combo1.Visible = True
            RadioButton7.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Clicking or entering the amount box selects RadioCombined, which runs OnRadioGlobalChecked
    ''' and therefore ConvertAndWrite.
    ''' </summary>
    Private Sub OnRadioCombinedChecked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AmountTextBox.Click
        RadioCombined.Checked = True
    End Sub
    Private Sub OnFormShown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AmountTextBox.Enter
        RadioCombined.Checked = True
    End Sub
#End Region
#Region "重新获取单元格（去隐藏或者公式得值）"
    ''' <summary>
    ''' teshu removes hidden cells and teshu2 removes formula cells. A result of Nothing means no
    ''' cell is left to convert.
    ''' </summary>
    Private Function GetTargetCells(ByVal R As Range, ByVal teshu As Boolean, ByVal teshu2 As Boolean) As Range
        Dim Rng As Range = R
        If Rng IsNot Nothing Then
            If teshu OrElse teshu2 Then
                Try
                    ' A single cell is tested directly because SpecialCells called on one cell
                    ' works on the sheet's used range instead.
                    If ExcelTools.ExcelHelper.CountRangeCells(R) = 1 Then
                        If teshu = True Then
                            If R.Hidden = True Then
                                Return Nothing
                            End If
                        End If
                        If teshu2 = True Then
                            If Strings.Left(CStr(R.Formula), 1) = GetStringResource(5196) Then
                                Return Nothing
                            End If
                        End If
                    Else
                        If teshu = True Then
                            Rng = Rng.SpecialCells(XlCellType.xlCellTypeVisible)
                        End If
                        If Rng IsNot Nothing Then
                            If teshu2 = True Then
                                Try
                                    ' SpecialCells raises an error when no cell matches, so a
                                    ' selection with no constants returns Nothing.
                                    Rng = Rng.SpecialCells(XlCellType.xlCellTypeConstants)
                                Catch
                                    Return Nothing
                                End Try
                            End If
                        End If
                    End If
                Catch ex As Exception
                End Try
            End If
        End If
        ' Errors in the outer Try are ignored, so Rng is returned as far as it was narrowed. For
        ' example, it is the full R if the visible-cell filter failed.
        Return Rng
    End Function
#End Region

    Private Sub OnFormClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FormClosed
        ' Activates the Excel window through ActivateExcel when the form closes.
        ExcelTools.ExcelHelper.ActivateExcel(Me)
    End Sub

End Class
