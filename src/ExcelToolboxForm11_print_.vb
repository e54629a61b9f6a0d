' Works as a launcher form that opens other tool forms. Three button handlers each create a form
' and copy the scope choice (selection, active sheet or workbook) and the keep-open checkbox into
' it. Each then hides this form, passes it to the new form through Instance and shows the new
' form. Two of them show a MessageDialog instead when the helper's key state for 17 is negative.
' Changes to the checkbox and the tab are saved with WriteSetting only while _isInitialized is
' False.
Imports Microsoft.Office.Interop

Partial Public Class ExcelToolboxForm11
    Inherits System.Windows.Forms.Form

    Private Sub ApplyOptions(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command49.Click
        Try
            Dim settingsForm As New ExcelToolboxForm8

            ' The three Ifs are independent. If no radio is checked, FW keeps its current index.
            ' If several were checked, the last one wins, so the workbook index 2 would stick.
            If SelectionRadio.Checked Then
                settingsForm.FW.SelectedIndex = 0
            End If
            If ActiveSheetRadio.Checked Then
                settingsForm.FW.SelectedIndex = 1
            End If
            If WorkbookRadio.Checked Then
                settingsForm.FW.SelectedIndex = 2
            End If

            ' The caption is read late-bound from a property of the clicked control, named by
            ' resource string 36224. If that property doesn't exist, the call throws and the Catch
            ' reports it.
            settingsForm.Text = CStr(CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get))
            settingsForm.chk_PLnotClosing.Checked = chk_PLnotClosing.Checked
            ' This form is hidden, not closed, before it is passed to the new form via Instance.
            Me.Hide()
            settingsForm.Instance(Me)
            settingsForm.Show()
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub LoadOptions(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' A negative key state opens a MessageDialog with the same caption in place of the dialog.
        If ExcelTools.ExcelHelper.GetKeyState(17) < 0 Then
            Dim helpDialog As New MessageDialog
            helpDialog.Text = CStr(CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get))
            helpDialog.Show()
        Else
            Try
                Dim deleteDialog As New DeleteContentDialog
                deleteDialog.Text = CStr(CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get))
                ' Here the scope is passed as three checkboxes that mirror the radios one for one,
                ' not as a list index.
                deleteDialog.FW1.Checked = SelectionRadio.Checked
                deleteDialog.FW2.Checked = ActiveSheetRadio.Checked
                deleteDialog.FW3.Checked = WorkbookRadio.Checked
                deleteDialog.chk_PLnotClosing.Checked = chk_PLnotClosing.Checked
                Me.Hide()
                deleteDialog.Instance(Me)
                deleteDialog.Show()
            Catch ex As Exception
                ExcelTools.ExcelHelper.MsgErr()
            End Try
        End If
    End Sub

    Private Sub RunRangeAction(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        If ExcelTools.ExcelHelper.GetKeyState(17) < 0 Then
            Dim helpDialog As New MessageDialog
            helpDialog.Text = CStr(CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get))
            helpDialog.Show()
        Else
            Try
                Dim actionForm As New ToolboxForm36
                actionForm.Text = CStr(CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get))
                actionForm.FwOption1.Checked = SelectionRadio.Checked
                actionForm.FwOption2.Checked = ActiveSheetRadio.Checked
                actionForm.FwOption3.Checked = WorkbookRadio.Checked
                actionForm.chk_PLnotClosing.Checked = chk_PLnotClosing.Checked
                Me.Hide()
                actionForm.Instance(Me)
                actionForm.Show()
            Catch ex As Exception
                ExcelTools.ExcelHelper.MsgErr()
            End Try
        End If
    End Sub

    Private Sub ReplaceTextInRange(ByRef targetRange As Excel.Range)
        Try
            ' Replaces the first character of resource string 10220 with localized string 10226.
            ' xlPart matches it anywhere inside a cell, not only whole cell values.
            targetRange.Replace(Strings.Left(ResourceLoader.StringResources.GetString(10220), 1), GetLocalizedString(10226), Excel.XlLookAt.xlPart)
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub ShowKeepOpenNotice(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_PLnotClosing.CheckedChanged
        ' Saves only when _isInitialized is False, so changes made while it is True are not
        ' written back. A checked box stores resource string 7694, and an unchecked box stores an
        ' empty string.
        If Not _isInitialized Then
            ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(543266), CStr(IIf(chk_PLnotClosing.Checked, ResourceLoader.StringResources.GetString(7694), "")))
        End If
    End Sub

    Private Sub WarnNoTabSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If Not _isInitialized Then
            ' The index is stored as decimal text, e.g. the third tab saves "2".
            ExcelTools.ExcelHelper.WriteSetting(GetLocalizedString(543294), CStr(TabControl1.SelectedIndex))
        End If
    End Sub

    Private Sub HandleTabMouseDown(ByVal sender As System.Object, ByVal e As MouseEventArgs) Handles TabControl1.MouseDown
        Try
            Dim location As New Point(e.X, e.Y)
            ' With 4 tabs lastIndex is 3. With no tabs it is -1 and the loop never runs. Any
            ' exception here is swallowed silently.
            Dim lastIndex As Integer = TabControl1.TabCount - 1

            For tabIndex As Integer = 0 To lastIndex
                Dim tabRect As Rectangle = TabControl1.GetTabRect(tabIndex)
                If tabRect.Contains(location) Then
                    ' Selects the tab whose header rectangle contains the mouse-down point.
                    TabControl1.SelectedIndex = tabIndex
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CloseOnExit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    Private Sub CenterForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ExcelTools.ExcelHelper.CenterForm(Me)
    End Sub
End Class
