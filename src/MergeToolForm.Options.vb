' Part of a worksheet-merge form. MergeSheetContent copies a source sheet's cell values into a
' target sheet and can then rename the target from a prefix, a resource-text separator and the
' source name. Most other handlers keep dependent option controls enabled or checked in step with
' the boxes and options they depend on, and the rest show help or resource messages. A shared
' constructor prepares the string table and embedded resources that GetResourceText reads by
' integer id.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class MergeToolForm
    Inherits Form

    Private Sub MergeSheetContent(ByRef sourceSheet As Excel.Worksheet, ByRef targetSheet As Excel.Worksheet, ByVal namePrefix As String)
        Try
            If OptionCheckBox.Checked Then
                ' Copy errors are reported here and the rename below still runs.
                Try
                    ' Only cell values move across; the source's formats and formulas are not
                    ' carried by this assignment.
                    targetSheet.UsedRange.Value = sourceSheet.UsedRange.Value
                    ExcelTools.ExcelHelper.ReplaceSheetPlaceholders(targetSheet)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
            End If

            If CheckBox1.Checked Then '带名字合并
                ' Names of 29 or more characters skip the rename. For a source named "Data" (4
                ' characters), the prefix is cut to 26 characters, then the separator and "Data"
                ' are appended.
                If Len(sourceSheet.Name) < 29 Then
                    Try
                        ' If Excel rejects the name, the empty Catch leaves the target with its
                        ' previous name.
                        targetSheet.Name = Strings.Left(namePrefix, 30 - Len(sourceSheet.Name)) & CStr(GetResourceText(5242)) & sourceSheet.Name
                    Catch ex As Exception
                    End Try
                End If
            End If
        Catch ex As Exception
            ' Any other failure goes to the error reporter instead of reaching the caller.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub


#Region "其他函数集合"

    '分工作表
    Private Sub RefreshControlStates(sender As System.Object, e As System.EventArgs) Handles FormulaOneOption.CheckedChanged
        ' This and the next handler set the same four controls. Checking FormulaOneOption disables
        ' them, and checking FormulaTwoOption enables them.
        If FormulaOneOption.Checked Then
            FormulaTwoSheets.Enabled = False '不可用
            PH_FW2combo.Enabled = False
            BcszButton.Enabled = False
            Label6.Enabled = False
        Else
            FormulaTwoSheets.Enabled = True '可用
            PH_FW2combo.Enabled = True
            BcszButton.Enabled = True
            Label6.Enabled = True
        End If
    End Sub

    Private Sub UpdateOptionStates(sender As System.Object, e As System.EventArgs) Handles FormulaTwoOption.CheckedChanged
        If FormulaTwoOption.Checked Then
            FormulaTwoSheets.Enabled = True
            PH_FW2combo.Enabled = True  '可用
            BcszButton.Enabled = True
            Label6.Enabled = True
        Else
            FormulaTwoSheets.Enabled = False
            PH_FW2combo.Enabled = False '不用
            BcszButton.Enabled = False
            Label6.Enabled = False
        End If
    End Sub

    Private Sub OnHelpClicked(sender As System.Object, e As System.EventArgs) Handles Button1.Click, Button3.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    '不更改表头格式
    Private Sub HandleNoFormatClick(sender As System.Object, e As System.EventArgs) Handles PH_AllStyle.Click
        ' Clicking either format box clears the other, so at most one stays checked after a click.
        PH_Noformat.Checked = False
    End Sub

    Private Sub HandleAllStyleClick(sender As System.Object, e As System.EventArgs) Handles PH_Noformat.Click
        PH_AllStyle.Checked = False
    End Sub

    Private Sub HandleCzmlCheck(sender As System.Object, e As System.EventArgs) Handles CwjjCheck.CheckedChanged
        ' CzmlCheck is usable only while CwjjCheck is checked. Its own checked state is kept when
        ' it is disabled.
        If CwjjCheck.Checked Then
            CzmlCheck.Enabled = True
        Else
            CzmlCheck.Enabled = False
        End If
    End Sub

    Private Sub ShowFirstLinkHelp(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        MsgBox(GetResourceText(160004))
    End Sub

    Private Sub OnPlaceholderClick(sender As System.Object, e As System.EventArgs)
    End Sub

    '追加功能
    Private Sub UpdateCzmlOptionState(sender As System.Object, e As System.EventArgs) Handles TitleCheckBox.CheckedChanged
        If TitleCheckBox.Checked Then
            CzmlOption.Enabled = True
        Else
            CzmlOption.Enabled = False
        End If
    End Sub

    Private Sub ShowSecondLinkHelp(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles PH_LinkLabel.LinkClicked
        MsgBox(GetResourceText(160004))
    End Sub

    Private Sub ShowLinkInformation(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles PH_LinkLabel2.LinkClicked
        MsgBox(GetResourceText(537798), MsgBoxStyle.Information, GetResourceText(3290))
    End Sub

    Private Sub UpdateNoFormatState(sender As System.Object, e As System.EventArgs) Handles ApplyCheckBox.CheckedChanged
        ' While _isLoaded is set, changes to ApplyCheckBox leave the dependent boxes untouched.
        If _isLoaded Then Exit Sub

        ' This only ever sets the two boxes. Unchecking ApplyCheckBox leaves them as they are.
        If ApplyCheckBox.Checked Then
            PH_Noformat.Checked = True
            PH_NoFormula.Checked = True
        End If
    End Sub

#End Region

    ''' <summary>
    ''' A shared constructor runs before the class is first used, so the string table is ready
    ''' before any handler calls GetResourceText.
    ''' </summary>
    Shared Sub New()
        ResourceStrings.StringTable.Initialize()
        EmbeddedResources.ResourceLoader.EnsureInitialized()
    End Sub

    ''' <summary>
    ''' The result is returned as Object, which is why callers wrap it in CStr or pass it straight
    ''' to MsgBox.
    ''' </summary>
    Friend Shared Function GetResourceText(ByVal id As Integer) As Object
        Return ResourceStrings.StringTable.GetString(id)
    End Function

End Class
