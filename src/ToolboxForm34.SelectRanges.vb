' Lets the user pick two Excel ranges, a first range and a target range, each with its own button.
' Each handler hides the form and opens Excel's range input box, prefilled with the last range
' picked or else the current selection. It then stores the picked range in a field and shows its
' address in a label.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ToolboxForm34
    Inherits Form

    ''' <summary>
    ''' Stays Nothing until a pick succeeds, and is then offered as the default on the next pick.
    ''' </summary>
    Private _selectedRange As Excel.Range
    Private _targetRange As Excel.Range

    Private Sub SelectFirstRange(a As Object, b As EventArgs) Handles Button18.Click
        Try
            Me.Hide()
            Dim app As Excel.Application = ExcelTools.ExcelHelper.ExcelApp
            Dim rng As Excel.Range
            If _selectedRange IsNot Nothing Then
                rng = _selectedRange
            Else
                rng = app.Selection
            End If
            ' Type 8 asks the input box for a cell reference; the default is shown in relative A1
            ' form, such as B2:C5.
            Dim result As Object = app.InputBox(CStr(GetResourceText(265152)), GetResourceText(492278), rng.Address(False, False, Excel.XlReferenceStyle.xlA1), , , , , 8)
            ' For any other result type the form comes back and the stored range stays as it was.
            If TypeName(result) <> CStr(GetResourceText(3388)) Then
                Me.Show()
                Exit Sub
            End If
            ' Stores the value read late-bound, with argument 1, from the returned object rather
            ' than the object itself.
            _selectedRange = CallByName(result, CStr(GetResourceText(110224)), CallType.Get, 1)
            FirstLabel.Text = _selectedRange.Address(False, False, Excel.XlReferenceStyle.xlA1)
            app = Nothing
            Me.Show()
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub SelectSecondRange(a As Object, b As EventArgs) Handles Button2.Click
        Try
            Me.Hide()
            Dim app As Excel.Application = ExcelTools.ExcelHelper.ExcelApp
            Dim rng As Excel.Range
            If _targetRange IsNot Nothing Then
                rng = _targetRange
            Else
                rng = app.Selection
            End If
            Dim result As Object = app.InputBox(CStr(GetResourceText(265152)), GetResourceText(492304), rng.Address(False, False, Excel.XlReferenceStyle.xlA1), , , , , 8)
            If TypeName(result) <> CStr(GetResourceText(3388)) Then
                Me.Show()
                Exit Sub
            End If
            _targetRange = CallByName(result, CStr(GetResourceText(110224)), CallType.Get, 1)
            HighlightLabel2.Text = _targetRange.Address(False, False, Excel.XlReferenceStyle.xlA1)
            app = Nothing
            Me.Show()
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
