' A Windows Forms dialog that restores its state when it loads. It takes its owner form from the
' Excel helper and selects the first combo box entry. It then checks whichever of the four option
' buttons matches a saved setting. Finally, it starts the two vertical scroll bars at the current
' year and month.
Partial Public Class BankStatementForm
    Inherits System.Windows.Forms.Form

    Public WithEvents FirstOptionButton As System.Windows.Forms.RadioButton
    Public WithEvents RadioOption2 As System.Windows.Forms.RadioButton
    Public WithEvents RadioOption3 As System.Windows.Forms.RadioButton
    Public WithEvents FourthOptionButton As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents UpDown2 As System.Windows.Forms.VScrollBar
    Public WithEvents Edit2 As System.Windows.Forms.TextBox
    Public WithEvents UpDown1 As System.Windows.Forms.VScrollBar
    Public WithEvents SelectionComboBox As System.Windows.Forms.ComboBox
    Public WithEvents Edit1 As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Command3 As System.Windows.Forms.Button
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Label3 As System.Windows.Forms.Label

#Region "自定义代码"
    Private Sub ApplySettings(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
        ' Setting SelectedIndex to 0 throws if the combo box has no items at this point.
        SelectionComboBox.SelectedIndex = 0
        Dim savedType As String = ExcelTools.ExcelHelper.ReadSetting("<SettingKey>")
        ' An empty setting makes OnDetailsHide run with RadioOption2 as sender, as though that
        ' button had raised the event.
        If savedType = "" Then
            OnDetailsHide(RadioOption2, New System.EventArgs())
        End If
        ' A saved value that matches none of the four branches leaves every option button in its
        ' designer state.
        If savedType = "<OptionValue3>" Then
            RadioOption3.Checked = True
        ElseIf savedType = "<OptionValue4>" Then
            FourthOptionButton.Checked = True
        ElseIf savedType = "<OptionValue2>" Then
            RadioOption2.Checked = True
        ElseIf savedType = "<OptionValue1>" Then
            FirstOptionButton.Checked = True
        End If
        ' UpDown1 gets the current year and UpDown2 the current month; a scroll bar throws if
        ' this falls outside its Minimum and Maximum.
        UpDown1.Value = Now.Year
        UpDown2.Value = Now.Month
    End Sub
#End Region
End Class
