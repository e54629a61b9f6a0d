' Event handlers for a toolbox form. They enable or disable controls from checkbox and
' radio-button states, let the user pick a worksheet row through Excel's input box, and test
' whether an address resolves on the active sheet. Both Excel routines add a blank workbook when
' none is open, so there is always a sheet to work against.
Imports Microsoft.Office.Interop

Partial Public Class ExcelToolboxForm10
    Inherits System.Windows.Forms.Form

    Public WithEvents Option1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox

    Private Sub OnHelpLinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        MsgBox(BoxInt(160004), MsgBoxStyle.OkOnly)
    End Sub

    Private Sub OnWorkbookStateChecked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TotalsCheck.Checked Then
            ColorCheck.Enabled = True
        Else
            ColorCheck.Enabled = False
        End If
    End Sub

    Private Sub RefreshGroupStates(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Select Case True runs the first Case whose expression is True. If Option1 is checked,
        ' the group and link are disabled; any other state enables them.
        Select Case True
            Case Option1.Checked
                GroupBox6.Enabled = False
                LinkLabel3.Enabled = False
            Case Else
                GroupBox6.Enabled = True
                LinkLabel3.Enabled = True
        End Select
    End Sub

    Private Sub OnInsertRowClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim rng As Excel.Range
        Try
            Me.Hide()
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then ExcelTools.ExcelHelper.ExcelApp.Workbooks.Add()
            ' Type 8 asks Excel for a cell reference. A cancelled box returns False, so only a
            ' result whose type name matches the resource string is cast.
            Dim selection As Object = ExcelTools.ExcelHelper.ExcelApp.InputBox(ResourceLoader.StringResources.GetString(266510), ResourceLoader.StringResources.GetString(3290), , Me.Left, Me.Top, , , 8)
            If TypeName(selection) = ResourceLoader.StringResources.GetString(3388) Then
                rng = CType(selection, Excel.Range)
                ' Both False arguments give a relative address, so picking B5 yields "5:5".
                txtRow.Text = rng.EntireRow.Address(False, False)
            End If
            Me.Show()
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub OnToolboxOpened(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
    End Sub

    ''' <summary>
    ''' Returns True only if Range(sheetname) resolves on the active sheet. Any exception, including
    ''' an active sheet that is not a worksheet, leaves it False.
    ''' </summary>
    Private Function ReadActiveSheetCell(ByVal sheetname As String) As Object
        Dim doaddsht As Boolean = False
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then ExcelTools.ExcelHelper.ExcelApp.Workbooks.Add()
            Dim cell As Excel.Range = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet).Range(sheetname)
            doaddsht = True
        Catch ex As Exception
        End Try
        Return doaddsht
    End Function

End Class
