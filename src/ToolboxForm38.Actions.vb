' Handlers for this form store check box and combo box state as settings keyed by resource
' strings, retitle the active Excel window, set one property on matching controls in GrpXS, and
' close the form after an optional confirmation and a registration dialog.
Imports System.IO
Imports Microsoft.Office.Tools.Ribbon
Imports ExcelTools
Imports Excel = Microsoft.Office.Interop.Excel

Partial Class ToolboxForm38
    Inherits System.Windows.Forms.Form

    Private Sub RunFirstAction(sender As Object, e As EventArgs)
        YCribbon(sender, _rb1.SplitButtonTwo)
    End Sub

    Private Sub SetControlsChecked(sender As Object, e As EventArgs)
        Dim control As Object
        ' Controls whose runtime type name matches one resource string have the property named by
        ' another set to Checked through late binding; all other controls are left unchanged.
        For Each control In GrpXS.Controls
            If TypeName(control) = ResourceLoader.StringResources.GetString(503900) Then
                CallByName(control, ResourceLoader.StringResources.GetString(504546), CallType.Let, CheckState.Checked)
            End If
        Next
    End Sub

    Private Sub UpdateWindowCaption(sender As Object, e As EventArgs)
        Dim app As Excel.Application = ExcelHelper.ExcelApp
        ' The same key is written either way; the caption then shows the workbook's full path when
        ' checked or only its name when not.
        If ConfirmCheckBox.CheckState = CheckState.Checked Then
            ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(503920), ResourceLoader.StringResources.GetString(7694))
            ' Requiring a workbook count above zero keeps ActiveWindow and ActiveWorkbook from
            ' being read with no workbook open.
            If app.Workbooks.Count > 0 Then
                app.ActiveWindow.Caption = app.ActiveWorkbook.FullName
            End If
        Else
            ExcelHelper.WriteSetting(CStr(GetResourceString(503920)), "")
            If GetWorkbookCount(app.Workbooks) > 0 Then
                app.ActiveWindow.Caption = app.ActiveWorkbook.Name
            End If
        End If
        app = Nothing
    End Sub

    Private Sub ConfirmAndClose(sender As Object, e As EventArgs)
        ' The prompt appears only when SourceFolder is non-empty; answering No returns, so no
        ' dialog is shown and the form stays open.
        If ExcelHelper.SourceFolder <> "" Then
            If MsgBox(ResourceLoader.StringResources.GetString(504570), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, GetResourceString(3290)) = MsgBoxResult.No Then
                Return
            End If
        End If
        Using registration As New RegistrationForm()
            registration.ShowDialog()
        End Using
        Me.Close()
    End Sub

    Private Sub ProcessSheetEntries(sender As Object, e As EventArgs)
        If GetCheckBox16(Me).Checked Then
            WriteConfigValue(GetResourceString(503958), ResourceLoader.StringResources.GetString(7694))
        Else
            ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(503958), ResourceLoader.StringResources.GetString(3142))
        End If
    End Sub

    Private Sub WarnIfUnchecked(sender As Object, e As EventArgs)
        ' Unchecked writes resource 3142 and returns early; checked falls through to write
        ' resource 7694 under the same key.
        If Not chkKCX.Checked Then
            WriteConfigValue(ResourceLoader.StringResources.GetString(327310), GetResourceString(3142))
            Return
        End If
        ExcelHelper.WriteSetting(CStr(GetResourceString(327310)), ResourceLoader.StringResources.GetString(7694))
    End Sub

    Private Sub OnNoOpClick(sender As Object, e As EventArgs)
    End Sub

    Private Sub WriteComboBoxSelection(sender As Object, e As EventArgs)
        ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(317022), ComboBox1.Text)
    End Sub
End Class
