' Backs the option handlers of a toolbox dialog working on the active Excel selection. On load it
' restores the last tab from a stored setting and fills PX_COL1 with column names. When the
' restored tab is index 3, it can copy the selection's first area address into PX_QY. The
' remaining handlers keep Option1 and Option2 opposite and show or hide Frame1, Frame2 and Frame3
' to match the chosen radio buttons. Check1 enables or disables four dependent controls.
Imports Excel = Microsoft.Office.Interop.Excel
Imports xt = ExcelTools.ExcelHelper

Partial Public Class ToolboxForm15
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load sets this to False as its final step, so it stays unset when load fails earlier.
    ''' </summary>
    Private _cachedValue As Object
    Private selectedRange As Excel.Range

    Public WithEvents Frame1 As GroupBox
    Public WithEvents Check1 As CheckBox
    Public WithEvents Check2 As CheckBox
    Public WithEvents Combo1 As ComboBox
    Public WithEvents Frame3 As GroupBox
    Public WithEvents CG_Opt_LX As RadioButton
    Public WithEvents Frame2 As GroupBox
    Public WithEvents Option2 As RadioButton
    Public WithEvents Option1 As RadioButton

    Private Sub LoadSelectionData(a As Object, b As EventArgs) Handles Me.Load
        Dim o As String()
        Try
            Me.Owner = xt.GetOwnerForm(Me)
            ' Val gives 0 for non-numeric text, so an empty or unreadable setting opens the first
            ' tab.
            TabControl1.SelectedIndex = CInt(Val(xt.ReadSetting(CStr(BoxInt(41506)))))
            ' The comma-separated list becomes the combo items. Splitting an empty string still
            ' yields one element, so selecting index 0 has an item to pick.
            o = xt.GetColumnNames(True).Split(","c)
            PX_COL1.Items.AddRange(o)
            PX_COL1.SelectedIndex = 0
            If TabControl1.SelectedIndex = 3 Then
                If xt.ExcelApp.Workbooks.Count > 0 Then
                    If TypeName(xt.ExcelApp.Selection) = "" Then
                        If xt.ExcelApp.Selection.Areas(1).Cells.CountLarge > 0 Then
                            ' Only the first block of a multi-area selection is kept.
                            selectedRange = xt.ExcelApp.Selection.Areas(1)
                            ' Passing False, False gives a relative A1 address without dollar
                            ' signs, such as B2:D5.
                            PX_QY.Text = selectedRange.Address(False, False, Excel.XlReferenceStyle.xlA1)
                        End If
                    End If
                End If
            End If
            _cachedValue = False
        Catch ex As Exception
            ' Any failure above skips the remaining load steps and only reports the error.
            xt.MsgErr()
        End Try
    End Sub

    Private Sub CloseDialog(a As Object, b As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Changing the count selects the per-each option.
    ''' </summary>
    Private Sub EnableSelectedOption(a As Object, b As EventArgs) Handles CG_N_each.ValueChanged
        Me.CG_Opt_Each.Checked = True
    End Sub

    Private Sub UpdateOptionFrames(a As Object, b As EventArgs) Handles CG_Opt_LX.CheckedChanged, OptionMergeFill.CheckedChanged
        ' The event fires for both the button that became checked and the one cleared. This test
        ' acts only on the newly checked one.
        If a.Checked Then
            If Me.CG_Opt_LX.Checked Then
                Me.Frame1.Visible = False
            Else
                Me.Frame1.Visible = True
            End If
        End If
    End Sub

    Private Sub ToggleFrame1Visibility(a As Object, b As EventArgs) Handles CG_Opt_Each.CheckedChanged
        If a.Checked Then
            If Me.CG_Opt_Each.Checked Then
                Me.Frame1.Visible = True
            Else
                Me.Frame1.Visible = False
            End If
        End If
    End Sub

    Private Sub RefreshOptionState(a As Object, b As EventArgs) Handles Option2.CheckedChanged
        If a.Checked Then
            ' Here Option2 is checked, so Option1 is cleared and Frames 2 and 3 are shown. Frame1
            ' shows unless CG_Opt_LX is selected.
            Me.Option1.Checked = Not Me.Option2.Checked
            If Me.CG_Opt_LX.Checked Then
                Me.Frame1.Visible = False
            Else
                Me.Frame1.Visible = True
            End If
            If Not Me.Option2.Checked Then
                Me.Frame2.Visible = False
                Me.Frame3.Visible = False
            End If
            If Me.Option2.Checked Then
                Me.Frame2.Visible = True
                Me.Frame3.Visible = True
            End If
        End If
    End Sub

    Private Sub ResetFrameVisibility(a As Object, b As EventArgs) Handles Option1.CheckedChanged
        If a.Checked Then
            ' Selecting Option1 always shows Frame1 and hides Frames 2 and 3.
            Me.Frame1.Visible = True
            Me.Option2.Checked = Not Me.Option1.Checked
            If Me.Option1.Checked Then
                Me.Frame2.Visible = False
                Me.Frame3.Visible = False
            End If
            If Not Me.Option1.Checked Then
                Me.Frame2.Visible = True
                Me.Frame3.Visible = True
            End If
        End If
    End Sub

    Private Sub UpdateCheckboxStates(a As Object, b As EventArgs) Handles Check1.CheckedChanged
        ' Runs on both checking and unchecking, so the four controls always follow Check1's state.
        If Me.Check1.Checked Then
            Me.Check2.Enabled = True
            Me.Combo1.Enabled = True
            Me.HHF.Enabled = True
            Me.CheckBox5.Enabled = True
        End If
        If Not Me.Check1.Checked Then
            Me.Check2.Enabled = False
            Me.Combo1.Enabled = False
            Me.HHF.Enabled = False
            Me.CheckBox5.Enabled = False
        End If
    End Sub

    Private Sub OpenMainWindow(a As Object, b As EventArgs)
        xt.ShowHelp(Me)
    End Sub
End Class
