' Handles three buttons on this form and the character counting behind one of them. Two buttons
' copy the scope radio buttons and the keep-open checkbox onto another form, hide this one and
' show that form modally. The count button walks the cells in the chosen scope and passes four
' running totals ByRef into 字符统计, then reports them. Every handler first checks GetKeyState(17); a
' negative result opens MessageDialog instead of doing the work.
Imports Excel = Microsoft.Office.Interop.Excel
Imports ExcelTools

Partial Public Class ExcelToolboxForm11
    Inherits System.Windows.Forms.Form

    Private Sub OnSelectionDialogClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command83.Click
        If ExcelHelper.GetKeyState(17) < 0 Then
            Dim helpF As New MessageDialog
            ' The Tag gets the value of a property of the clicked control, whose name comes from
            ' resource string 36224.
            helpF.Tag = CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get)
            helpF.ShowDialog()
            Exit Sub
        End If
        Try
            Dim thisF As New ToolboxForm20
            thisF.Tag = CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get)
            thisF.FW1.Checked = Me.SelectionRadio.Checked
            thisF.FW2.Checked = Me.ActiveSheetRadio.Checked
            thisF.FW3.Checked = Me.WorkbookRadio.Checked
            thisF.chk_PLnotClosing.Checked = Me.chk_PLnotClosing.Checked
            ' The form is hidden before ToolboxForm20 opens modally, so this form stays out of
            ' view while that one is open.
            Me.Hide()
            thisF.Instance(Me)
            thisF.ShowDialog()
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub OnCountClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command48.Click
        If ExcelHelper.GetKeyState(17) < 0 Then
            Dim helpF As New MessageDialog
            helpF.Tag = CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get)
            helpF.ShowDialog()
            Exit Sub
        End If
        Dim Intersect As Excel.Range
        Dim TempR As Excel.Range
        ' The counters start at zero and only grow, because every 字符统计 call adds to them through
        ' ByRef.
        Dim Ch, ChineseChar, Alphabetic, Number As Integer
        Try
            Dim TempW As Excel.Worksheet = CType(ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)
            With ExcelHelper.ExcelApp
                If Me.SelectionRadio.Checked Then
                    ' Intersecting with UsedRange keeps selected cells outside the used area out
                    ' of the loop. When there is no overlap, the handler exits with no message and
                    ' without closing the form.
                    Intersect = .Intersect(CType(.Selection, Excel.Range), TempW.UsedRange)
                    If Intersect Is Nothing Then Exit Sub
                    For Each TempR In Intersect
                        字符统计(TempR, Ch, ChineseChar, Alphabetic, Number)
                    Next
                    TempR = Nothing
                End If
                If Me.ActiveSheetRadio.Checked Then
                    For Each TempR In TempW.UsedRange
                        字符统计(TempR, Ch, ChineseChar, Alphabetic, Number)
                    Next
                End If
                If Me.WorkbookRadio.Checked Then
                    ' TempW is reused as the loop variable, so each worksheet's UsedRange is
                    ' scanned in turn.
                    For Each TempW In .ActiveWorkbook.Worksheets
                        For Each TempR In TempW.UsedRange
                            字符统计(TempR, Ch, ChineseChar, Alphabetic, Number)
                        Next
                    Next
                End If
            End With
            ' The remaining count is derived by subtraction. For example, Ch 10, Alphabetic 4,
            ' Number 3 and ChineseChar 2 gives 1.
            MsgBox("字符:" & Ch.ToString & vbCrLf & "中文:" & ChineseChar.ToString & vbCrLf & "字母:" & Alphabetic.ToString & vbCrLf & "数字:" & Number.ToString & vbCrLf & "其他:" & (Ch - Alphabetic - Number - ChineseChar).ToString & CStr(GetLocalizedString(92234)), MsgBoxStyle.Information, "字符统计")
            ' The checkbox decides whether the form reappears or closes after the report.
            If Me.chk_PLnotClosing.Checked Then
                Me.Show()
            Else
                Me.Close()
            End If
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' Skips a cell whose value TypeName occurs in resource string 544032. Otherwise it converts
    ''' the value to text and adds its length to J. It then tests each character against three Like
    ''' patterns in order; the first match wins, so a character lands in at most one category.
    ''' </summary>
    Public Sub 字符统计(ByRef R As Excel.Range, ByRef J As Integer, ByRef ChineseChar As Integer, ByRef Alphabetic As Integer, ByRef Number As Integer)
        Dim ZiFu As String
        Dim a, A1 As Integer
        Dim ZiFu1 As String

        ZiFu = TypeName(R.Value)
        If InStr(ResourceStrings.StringTable.GetString(544032), ZiFu) > 0 Then Exit Sub
        ZiFu = CStr(R.Value)
        ' J counts every character, including those that match no pattern, which is why the caller
        ' can derive the remainder.
        J += Len(ZiFu)
        A1 = Len(ZiFu)
        For a = 1 To A1
            ZiFu1 = Mid(ZiFu, a, 1)
            If ZiFu1 Like ResourceStrings.StringTable.GetString(313206) Then
                ChineseChar += 1
            ElseIf ZiFu1 Like ResourceStrings.StringTable.GetString(336786) Then
                Alphabetic += 1
            ElseIf ZiFu1 Like CStr(GetLocalizedString(336852)) Then
                Number += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Does the same as the ToolboxForm20 handler, but targets FillOptionsForm and reads resource
    ''' 36224 through StringTable directly.
    ''' </summary>
    Private Sub OnOptionsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command100.Click
        If ExcelHelper.GetKeyState(17) < 0 Then
            Dim helpF As New MessageDialog
            helpF.Tag = CallByName(sender, ResourceStrings.StringTable.GetString(36224), CallType.Get)
            helpF.ShowDialog()
            Exit Sub
        End If
        Try
            Dim thisF As New FillOptionsForm
            thisF.Tag = CallByName(sender, ResourceStrings.StringTable.GetString(36224), CallType.Get)
            thisF.FillModeOne.Checked = Me.SelectionRadio.Checked
            thisF.FillModeTwo.Checked = Me.ActiveSheetRadio.Checked
            thisF.FillModeThree.Checked = Me.WorkbookRadio.Checked
            thisF.chk_PLnotClosing.Checked = Me.chk_PLnotClosing.Checked
            Me.Hide()
            thisF.Instance(Me)
            thisF.ShowDialog()
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
