' Saves the toolbox form's settings as custom document properties of the active Excel workbook.
' Each change handler writes one named string property through SetCustomProperty. The two numeric
' controls are also kept in step: the second value is clamped to lie between the first value and
' the first value plus one. Every writing handler does nothing while isLoading is True. Excel
' failures are reported through MsgErr rather than raised.
Option Strict Off
Imports Microsoft.Office.Interop

Partial Public Class ToolboxForm10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While this is True, the setting handlers return without touching the workbook.
    ''' </summary>
    Private isLoading As Boolean
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label

    ''' <summary>
    ''' Returns True only if the active sheet can resolve the address as a range; any exception,
    ''' such as one from a malformed address, gives False.
    ''' </summary>
    Private Function IsValidRange(ByVal RangeAddress As String) As Boolean
        Dim tmpRange As Excel.Range
        IsValidRange = False
        Try
            tmpRange = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet).Range(RangeAddress)
            IsValidRange = True
        Catch ex As Exception
        End Try
    End Function
#Region "自定义属性"
    ''' <summary>
    ''' Finds the property by exact name, or adds a text property not linked to content if there is
    ''' none, then sets its value, so repeated calls overwrite instead of duplicating.
    ''' </summary>
    Private Sub SetCustomProperty(ByVal MyPropertyName As String, _
                                  ByVal MyPropertyValue As String)
        '**********  如果Customo(MyPropertyName)不存在，则添加，否则进行修改  *************
        Try
            Dim CustomDcoP As Microsoft.Office.Core.DocumentProperty = Nothing
            Dim ws As Excel.Worksheet = TryCast(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)
            Dim cp As Microsoft.Office.Core.DocumentProperty
            ' This is a linear scan, and the first property with a matching name is the one used.
            For Each cp In ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.CustomDocumentProperties
                If cp.Name = MyPropertyName Then
                    CustomDcoP = cp
                    Exit For
                End If
            Next
            If CustomDcoP Is Nothing Then
                CustomDcoP = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.CustomDocumentProperties.Add(MyPropertyName, False, Microsoft.Office.Core.MsoDocProperties.msoPropertyTypeString, "")
            End If
            CustomDcoP.Value = MyPropertyValue
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Saves the first value, then clamps the second one; with a first value of 3, a second value
    ''' of 5 becomes 4 and a second value of 2 becomes 3.
    ''' </summary>
    Private Sub OnNumericChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If isLoading Then Exit Sub
        SetCustomProperty("冻结行", CStr(FirstNumericUpDown2.Value))
        If SecondNumericUpDown2.Value < FirstNumericUpDown2.Value Then SecondNumericUpDown2.Value = FirstNumericUpDown2.Value
        If SecondNumericUpDown2.Value > FirstNumericUpDown2.Value + 1 Then SecondNumericUpDown2.Value = FirstNumericUpDown2.Value + 1
    End Sub

    ''' <summary>
    ''' Uses the same clamping as OnNumericChanged, but the second value is saved before it is
    ''' clamped.
    ''' </summary>
    Private Sub OnCounterTick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If isLoading Then Exit Sub
        SetCustomProperty("冻结列", CStr(SecondNumericUpDown2.Value))
        If SecondNumericUpDown2.Value < FirstNumericUpDown2.Value Then SecondNumericUpDown2.Value = FirstNumericUpDown2.Value
        If SecondNumericUpDown2.Value > FirstNumericUpDown2.Value + 1 Then SecondNumericUpDown2.Value = FirstNumericUpDown2.Value + 1
    End Sub

    Private Sub OnAboutLinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        MsgBox("隐藏右键菜单", vbInformation, "EXCEL必备工具箱")
    End Sub

    ''' <summary>
    ''' A checked box is stored as "是" and an unchecked box as an empty string.
    ''' </summary>
    Private Sub OnSaveClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If isLoading Then Exit Sub
        SetCustomProperty("高亮设置", CStr(IIf(HlycCheckBox2.Checked, "是", "")))
    End Sub

    Private Sub OnHelpLinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            Process.Start("http://www.help-site.example")
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the option checkbox state to the workbook, using the same checked-or-empty form as
    ''' OnSaveClicked.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If isLoading Then Exit Sub
        SetCustomProperty("选项设置", CStr(IIf(OptionCheckBox.Checked, "是", "")))
    End Sub
End Class
