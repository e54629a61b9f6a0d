' Adds a prefix, a suffix or both to Excel cell contents using the options chosen on this form.
' The click handler checks the inputs and backs up the target for undo. It then passes the same
' choices to 增加内容, either once for the active sheet or once for each worksheet of the active
' workbook, and ends by recording the operation and reporting _errorCount. The change handlers
' keep related options in step unless _pendingState is True, and the shared setters attach
' controls to a FillOptionsForm passed as Object.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class FillOptionsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts prefixText before the 1-based position prefixPos counted from the left, then inserts
    ''' suffixText counted from the right of the already prefixed string. A suffixPos of 1 means the
    ''' very end.
    ''' </summary>
    Private Function BuildFormulaText(ByVal addPrefix As Boolean, ByVal prefixPos As Integer, ByVal prefixText As String, ByVal addSuffix As Boolean, ByVal suffixPos As Integer, ByVal suffixText As String, ByVal source As String) As String
        Dim rn As String = ""
        Try
            If addPrefix = True Then
                ' Clamps a position past the end to Len+1, so the text is appended. For example,
                ' "abc" with prefixPos 9 becomes position 4.
                If prefixPos > Len(source) + 1 Then
                    prefixPos = Len(source) + 1
                End If
                ' With source "abcd" and prefixPos 2, head is "a" and rn is "bcd", so prefix "X"
                ' gives "aXbcd".
                Dim head As String = Strings.Left(source, prefixPos - 1)
                rn = Strings.Right(source, Len(source) - prefixPos + 1)
                source = head & prefixText & rn
            End If
            If addSuffix = True Then
                If suffixPos > Len(source) + 1 Then
                    suffixPos = Len(source) + 1
                End If
                ' With source "abcd" and suffixPos 2, rn is "d" and the left part is "abc", so
                ' suffix "Y" gives "abcYd". With suffixPos 1, rn is empty and the suffix is
                ' appended.
                rn = Strings.Right(source, suffixPos - 1)
                source = Strings.Left(source, Len(source) - suffixPos + 1) & suffixText & rn
            End If
        Catch ex As Exception
            ' A position below 1 makes Left or Right throw. The error is reported here, and the
            ' string as built so far is still returned.
            Call ExcelTools.ExcelHelper.MsgErr()
        End Try
        Return source
    End Function

    ''' <summary>
    ''' Validates the prefix and suffix choices, backs up the target for undo, and fills it
    ''' according to whichever fill mode radio button is checked.
    ''' </summary>
    Private Sub ApplyFillToSheets(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Dim a_Rng As Excel.Range
        Dim a As Boolean
        Dim B_startCount As Integer
        Dim N_startCount As Integer
        Dim startStr As String
        Dim midStr As String
        Dim s3 As Boolean
        Dim uufangang As Boolean
        Dim noVValue As Boolean
        Dim Once As Boolean
        Dim j As Integer
        Dim counts As Integer
        Dim S_sheet As Excel.Worksheet
        Try
            ' Zeroed first so that the closing message reports only this run's count.
            _errorCount = 0
            a = QmCheck.Checked
            s3 = HmCheck.Checked
            ' CInt rounds the NumericUpDown decimal values to whole start positions.
            B_startCount = CInt(FirstNumeric.Value)
            N_startCount = CInt(SecondNumeric.Value)
            startStr = ""
            If a Then startStr = Text1.Text
            midStr = ""
            If s3 Then midStr = Text2.Text

            ' At least one of the prefix and suffix options must be on, and each option that is on
            ' needs non-empty text. Otherwise the handler exits before anything is backed up.
            If Not a AndAlso Not s3 Then
                MsgBox(GetLocalizedString(538608), MsgBoxStyle.Information, GetLocalizedString(3290))
                Exit Sub
            End If
            If a Then
                If startStr = "" Then
                    MsgBox(ResourceLoader.StringResources.GetString(538652), MsgBoxStyle.Information, GetLocalizedString(3290))
                    Text1.Focus()
                    Exit Sub
                End If
            End If
            If s3 Then
                If midStr = "" Then
                    MsgBox(GetLocalizedString(538684), MsgBoxStyle.Information, GetLocalizedString(3290))
                    Text2.Focus()
                    Exit Sub
                End If
            End If

            uufangang = OValue.Checked
            noVValue = OnlyValue.Checked
            Once = OnlyFormula.Checked

            If FillModeOne.Checked Then
                If cBlankCell.Checked Then
                    ' If the selection's type name differs from the expected one, the handler
                    ' exits silently, with no backup, record or message.
                    If TypeName(ExcelTools.ExcelHelper.ExcelApp.Selection) <> ResourceLoader.StringResources.GetString(3388) Then
                        Exit Sub
                    End If
                    a_Rng = ExcelTools.ExcelHelper.ExcelApp.Selection
                    S_sheet = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
                    counts = a_Rng.Areas.Count
                    For j = 1 To counts
                        ' Any area that covers every row or every column of the sheet stops the
                        ' run, so the fill never walks an entire sheet dimension.
                        If a_Rng.Areas(j).Rows.Count = S_sheet.Rows.Count OrElse a_Rng.Areas(j).Columns.Count = S_sheet.Columns.Count Then
                            MsgBox(ResourceLoader.StringResources.GetString(538716), MsgBoxStyle.Information, GetLocalizedString(3290))
                            Exit Sub
                        End If
                    Next
                    ' Backs up the range read from the active sheet through CallByName before any
                    ' change. The False argument to 增加内容 is what separates the blank-cell option
                    ' from the other calls, which pass True.
                    ExcelTools.ExcelHelper.UndoRecord.BackupRange(CType(CallByName(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, ResourceLoader.StringResources.GetString(53152), CallType.Get), Excel.Range), 0)
                    Call 增加内容(a, B_startCount, startStr, s3, N_startCount, midStr, uufangang, False, noVValue, Once, S_sheet)
                End If
                If Not cBlankCell.Checked Then
                    ExcelTools.ExcelHelper.UndoRecord.BackupRange(CType(CallByName(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, ResourceLoader.StringResources.GetString(53152), CallType.Get), Excel.Range), 0)
                    ' Without the blank-cell option, mode one makes the same call as mode two.
                    Call 增加内容(a, B_startCount, startStr, s3, N_startCount, midStr, uufangang, True, noVValue, Once, CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet))
                End If
            End If

            If FillModeTwo.Checked Then
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(CType(CallByName(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, CStr(GetLocalizedString(53152)), CallType.Get), Excel.Range), 0)
                Call 增加内容(a, B_startCount, startStr, s3, N_startCount, midStr, uufangang, True, noVValue, Once, CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet))
            End If

            If FillModeThree.Checked Then
                ' The whole workbook is backed up once, and then each worksheet gets its own 增加内容
                ' call with the same options.
                ExcelTools.ExcelHelper.UndoRecord.BackupWorkbook(ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook, 1)
                For Each sht As Excel.Worksheet In ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.Worksheets
                    Call 增加内容(a, B_startCount, startStr, s3, N_startCount, midStr, uufangang, True, noVValue, Once, sht)
                Next
            End If

            ' Runs after the fills even when no fill mode is checked, so an operation is recorded
            ' in that case too.
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(ResourceLoader.StringResources.GetString(332664))
            ' The _errorCount value is appended to the message, with the extra resource text added
            ' only when the count is above zero.
            MsgBox(GetLocalizedString(538778) & IIf(_errorCount > 0, ResourceLoader.StringResources.GetString(538806), "") & _errorCount, MsgBoxStyle.Information, GetLocalizedString(3290))
            ' When the keep-open option is checked, the form stays open and is reactivated instead
            ' of closed.
            If chk_PLnotClosing.Checked Then
                Me.Activate()
            Else
                Me.Close()
            End If
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub OpenHelp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub UpdateBlankCellState(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cBlankCell.CheckedChanged
        ' While _pendingState is True, these handlers change nothing, so options can be set in
        ' code without one control forcing another.
        If _pendingState = False Then
            If cBlankCell.Checked = True Then
                FillModeOne.Checked = True
            End If
        End If
    End Sub

    Private Sub UpdateSelectionState(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FillModeTwo.CheckedChanged, FillModeThree.CheckedChanged
        If _pendingState = False Then
            If FillModeTwo.Checked OrElse FillModeThree.Checked Then
                ' The blank-cell option belongs only to mode one, so choosing mode two or three
                ' clears it.
                cBlankCell.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Editing the prefix text or its position turns the prefix option on, and the next handler
    ''' does the same for the suffix.
    ''' </summary>
    Private Sub RefreshPreviewState(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text1.TextChanged, FirstNumeric.ValueChanged
        If _pendingState = False Then
            QmCheck.Checked = True
        End If
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text2.TextChanged, SecondNumeric.ValueChanged
        If _pendingState = False Then
            HmCheck.Checked = True
        End If
    End Sub

    Private Sub FormulaOption_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Oformula.CheckedChanged
        ' OnlyFormula can be used only while Oformula is selected, and OnlyValue likewise follows
        ' OValue.
        OnlyFormula.Enabled = Oformula.Checked
    End Sub

    Private Sub ValueOption_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OValue.CheckedChanged
        OnlyValue.Enabled = OValue.Checked
    End Sub

    ''' <summary>
    ''' These setters cast target to FillOptionsForm and control to the field's control type. An
    ''' object of the wrong type raises InvalidCastException.
    ''' </summary>
    Friend Shared Sub SetFormulaOption(ByVal target As Object, ByVal control As Object)
        CType(target, FillOptionsForm).Oformula = CType(control, RadioButton)
    End Sub

    Friend Shared Sub SetValueOption(ByVal target As Object, ByVal control As Object)
        CType(target, FillOptionsForm).OValue = CType(control, RadioButton)
    End Sub

    Friend Shared Sub SetFirstTextBox(ByVal target As Object, ByVal control As Object)
        CType(target, FillOptionsForm).Text1 = CType(control, TextBox)
    End Sub

    Friend Shared Sub SetFillModeThree(ByVal target As Object, ByVal control As Object)
        CType(target, FillOptionsForm).FillModeThree = CType(control, RadioButton)
    End Sub

    Friend Shared Sub SetFillModeTwo(ByVal target As Object, ByVal control As Object)
        CType(target, FillOptionsForm).FillModeTwo = CType(control, RadioButton)
    End Sub

    Friend Shared Sub SetColumnLabel(ByVal target As Object, ByVal control As Object)
        CType(target, FillOptionsForm).Label4 = CType(control, Label)
    End Sub

    Friend Shared Sub SetKjCheck(ByVal target As Object, ByVal control As Object)
        CType(target, FillOptionsForm).KjCheck = CType(control, CheckBox)
    End Sub

    Friend Shared Sub SetModeGroupBox(ByVal target As Object, ByVal control As Object)
        CType(target, FillOptionsForm).GroupBox1 = CType(control, GroupBox)
    End Sub

    Friend Shared Sub SetSuffixLabel(ByVal target As Object, ByVal control As Object)
        CType(target, FillOptionsForm).Label3 = CType(control, Label)
    End Sub

    Friend Shared Sub SetRowLabel(ByVal target As Object, ByVal control As Object)
        CType(target, FillOptionsForm).Label6 = CType(control, Label)
    End Sub

    Friend Shared Sub SetSecondTextBox(ByVal target As Object, ByVal control As Object)
        CType(target, FillOptionsForm).Text2 = CType(control, TextBox)
    End Sub

    Friend Shared Sub SetIndexUpDown(ByVal target As Object, ByVal control As Object)
        CType(target, FillOptionsForm).SecondNumeric = CType(control, NumericUpDown)
    End Sub

    Friend Shared Sub SetPrefixLabel(ByVal target As Object, ByVal control As Object)
        CType(target, FillOptionsForm).Label1 = CType(control, Label)
    End Sub
End Class
