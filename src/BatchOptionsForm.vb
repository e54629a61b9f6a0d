' Lets the user pick a worksheet range through Excel's own range picker and remembers it.
' RunSelectedAction hides the form, asks Excel for a range, stores it in _selectedRange, shows its
' address in TextBox1 and then reactivates the form. TryOpenWorkbook opens a workbook through the
' shared Excel application with an optional password and reports success as a Boolean. The other
' handlers pass owner setup, closing and help to helper classes.
Imports Microsoft.Office.Interop.Excel
Imports ExcelTools
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class BatchOptionsForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents HeaderCheck As System.Windows.Forms.CheckBox
    Public WithEvents SheetNameTextBox As System.Windows.Forms.TextBox
    Public WithEvents OptionThreeRadio As System.Windows.Forms.RadioButton
    Friend WithEvents CountUpDown As System.Windows.Forms.NumericUpDown
    Public WithEvents SecondOptionRadio As System.Windows.Forms.RadioButton
    Public WithEvents CountLabel As System.Windows.Forms.Label
    Public WithEvents OptionOneRadio As System.Windows.Forms.RadioButton
    Friend WithEvents CountUnitLabel As System.Windows.Forms.Label
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents FolderGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Czml As System.Windows.Forms.CheckBox
    Friend WithEvents RadioFold As System.Windows.Forms.RadioButton
    Friend WithEvents FilesRadio As System.Windows.Forms.RadioButton
    Friend WithEvents FolderLabel As System.Windows.Forms.Label
    Friend WithEvents FileCountLabel As System.Windows.Forms.Label
    Friend WithEvents FileTypeLabel As System.Windows.Forms.Label
    Friend WithEvents FilterGroup As System.Windows.Forms.GroupBox
    Friend WithEvents FilterLabel As System.Windows.Forms.Label
    Friend WithEvents RadioFold2 As System.Windows.Forms.RadioButton
    Friend WithEvents FilesRadio2 As System.Windows.Forms.RadioButton
    Friend WithEvents Czml2 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Set only in RunSelectedAction. It stays Nothing until a pick succeeds, and it keeps the last
    ''' good pick if a later one is cancelled or rejected.
    ''' </summary>
    Dim _selectedRange As Excel.Range
    ''' <summary>
    ''' Cleared in RefreshSelection; no code shown here sets it True.
    ''' </summary>
    Dim _isCanceled As Boolean


    Private Sub RefreshSelection(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ownerForm As System.Windows.Forms.Form = Me
        ' Gives the form the owner window that ExcelHelper.GetOwnerForm returns, then clears the
        ' cancel flag.
        WindowOwnerHelper.Invoke(Me, ExcelTools.ExcelHelper.GetOwnerForm(ownerForm), WindowOwnerHelper.Owner)
        _isCanceled = False
    End Sub

    Private Sub ApplyBinderCommand(ByVal sender As Object, ByVal e As System.EventArgs)
        ControlBinder.Invoke(Me, ControlBinder.Close)
    End Sub

    ''' <summary>
    ''' Returns True only if Workbooks.Open succeeds. On any exception the result keeps its default
    ''' False, and wb keeps whatever it held before.
    ''' </summary>
    Private Function TryOpenWorkbook(ByRef wb As Workbook, ByVal file As String, ByVal pw As String) As Boolean
        '打开文件

        Try
            ' Password is the fifth positional argument of Workbooks.Open, so pw goes there and
            ' the optional arguments before it are skipped.
            wb = ExcelTools.ExcelHelper.ExcelApp.Workbooks.Open(file, , , , pw)
            TryOpenWorkbook = True
        Catch ex As Exception
            Exit Function
        End Try


    End Function

    Private Sub OnLayoutRequested(ByVal sender As Object, ByVal e As System.EventArgs)
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub RunSelectedAction(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim result As Object = Nothing
            ' Hides the form so the user can select cells on the worksheet while the InputBox is
            ' open.
            ControlBinder.Invoke(Me, ControlBinder.Hide)
            ' Type 8 makes Application.InputBox return a Range object, and the box is placed at
            ' the form's Left and Top.
            result = ExcelTools.ExcelHelper.ExcelApp.InputBox(CStr(GetResourceString(180234)), ResourceLoader.StringResources.GetString(3290), , IndexAndPositionReader.Invoke(Me, IndexAndPositionReader.Left), IndexAndPositionReader.Invoke(Me, IndexAndPositionReader.Top), , , 8)
            ' A cancelled box returns False, so this check fails and neither _selectedRange nor
            ' TextBox1 changes.
            If TypeName(result) = ResourceLoader.StringResources.GetString(3388) Then
                ' When the nested count is 1, result is replaced by item 1 of that collection
                ' before the next test.
                If CallByName(CallByName(result, ResourceLoader.StringResources.GetString(110224), CallType.Get), CStr(GetResourceString(35692)), CallType.Get) = 1 Then
                    result = CallByName(result, ResourceLoader.StringResources.GetString(110224), CallType.Get, 1)
                End If
                ' A count of 3 is rejected with a message. The form is reactivated here because
                ' this early exit skips the Activate further down.
                If CallByName(CallByName(result, ResourceLoader.StringResources.GetString(110238), CallType.Get), CStr(GetResourceString(35692)), CallType.Get) = 3 Then
                    MsgBox(GetResourceString(180278), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    ControlBinder.Invoke(Me, ControlBinder.Activate)
                    Exit Sub
                End If
                _selectedRange = CType(result, Excel.Range)
                ' Address(False, False) gives relative references, for example B2:C5 instead of
                ' $B$2:$C$5.
                ControlTextSetter.Invoke(TextBox1, _selectedRange.Address(False, False, XlReferenceStyle.xlA1), ControlTextSetter.Text)
            End If
            ControlBinder.Invoke(Me, ControlBinder.Activate)
        Catch ex As Exception
            ' Slot15 is not run on this path; only MsgErr is.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
