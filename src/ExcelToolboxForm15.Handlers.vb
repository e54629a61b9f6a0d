' Windows form for ordering worksheets, with handlers that keep two list boxes in step with the
' workbook's sheet order, plus a shared natural sort for string arrays. The sort compares each
' pair of elements through working copies, and CompareNumericSegments and IsDigitChar turn
' embedded digit runs into order markers so numbers compare by value. The add and remove handlers
' map a list index to a one-based sheet position, move that sheet to the front or the end, and
' move the name between the lists to match. IsInstanceNull and GetInstance both read the shared
' DefaultInstance field.
Partial Public Class ExcelToolboxForm15
    Inherits System.Windows.Forms.Form

    Friend Shared DefaultInstance As ExcelToolboxForm15

    Private Sub HandleCancelClick(ByVal a As System.Object, ByVal b As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub HandleCloseClick2(ByVal a As System.Object, ByVal b As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub OnOptionChanged(ByVal a As System.Object, ByVal b As System.EventArgs)
        ' Acts only for the control that became checked, so one option switch updates Text1 once;
        ' Text1 is enabled only while the option returned by GetOptionFirst is checked.
        If a.Checked Then
            If GetOptionFirst(Me).Checked Then
                Me.Text1.Enabled = True
            Else
                Me.Text1.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Exchange sort in place: every pair i &lt; J is compared and swapped when out of order, so SZ
    ''' ends ordered and keeps its original casing, because only the copies t and t2 are upper-cased
    ''' and trimmed. An empty array (UBound -1) is left as is; an exception stops the loops and
    ''' leaves SZ partly sorted.
    ''' </summary>
    Public Shared Sub 支持带数字的文本数组排序(ByRef SZ() As String, Optional ByVal Is升序 As Boolean = True, Optional ByVal Is忽略大小写 As Boolean = False)
        Dim t As String, t2 As String, m1 As String, m2 As String
        Dim n1 As String, n2 As String, b As Boolean
        Dim n As Integer, i As Integer, J As Integer
        Try
            Dim tmp As String = ""
            t = ""
            t2 = ""
            m1 = ""
            m2 = ""
            b = False
            n = UBound(SZ)
            For i = 0 To n
                For J = i + 1 To UBound(SZ)
                    b = False
                    t = SZ(i)
                    t2 = SZ(J)
                    If Is忽略大小写 Then
                        t = UCase(t)
                        t2 = UCase(t2)
                    End If
                    ' Strips equal leading characters until one copy is empty, the first
                    ' characters differ, or both start with digits.
                    Do
                        n1 = Mid(t, 1, 1)
                        n2 = Mid(t2, 1, 1)
                        If n1 = "" Then Exit Do
                        If n2 = "" Then Exit Do
                        If IsDigitChar(n1) And IsDigitChar(n2) Then
                            ' Prefixes a marker that differs whenever the numbers differ, so the
                            ' next pass exits on n1 <> n2; equal numbers leave no marker and the
                            ' scan goes on. Example "a10" vs "a9": after "a", "10" beats "09", so
                            ' "a10" sorts after "a9".
                            CompareNumericSegments(t, t2)
                        ElseIf n1 <> n2 Then
                            Exit Do
                        Else
                            t = Strings.Right(t, Len(t) - 1)
                            t2 = Strings.Right(t2, Len(t2) - 1)
                        End If
                    Loop
                    m1 = Mid(t, 1, 1)
                    m2 = Mid(t2, 1, 1)
                    ' When both remaining first characters fall outside the Asc range 0 to 256,
                    ' the comparison uses only the ConvertCharacter results of those two
                    ' characters, not the rest of the strings.
                    If m1 <> "" AndAlso m2 <> "" AndAlso (Asc(m1) < 0 OrElse Asc(m1) > 256) AndAlso (Asc(m2) < 0 OrElse Asc(m2) > 256) Then
                        t = ExcelToolbox.ToolboxModule.ConvertCharacter(m1)
                        t2 = ExcelToolbox.ToolboxModule.ConvertCharacter(m2)
                    End If
                    If Is升序 Then
                        If t > t2 Then b = True
                    Else
                        If t < t2 Then b = True
                    End If
                    If b Then
                        tmp = SZ(i)
                        SZ(i) = SZ(J)
                        SZ(J) = tmp
                    End If
                Next
            Next
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Shared Sub CompareNumericSegments(ByRef a As String, ByRef b As String)
        Dim digitsA As Integer, digitsB As Integer, width As Integer
        Dim x As Integer, y As Integer
        Try
            Dim partA As String, partB As String
            Dim lenA As Integer = Len(a)
            For x = 1 To lenA
                If IsDigitChar(Mid(a, x, 1)) Then digitsA = x Else Exit For
            Next
            For y = 1 To Len(b)
                If IsDigitChar(Mid(b, y, 1)) Then digitsB = y Else Exit For
            Next
            width = Math.Max(digitsA, digitsB)
            ' Pads the shorter digit run with leading zeros so a string comparison matches numeric
            ' order, e.g. "9" becomes "09" against "10".
            If digitsA < digitsB Then a = StrDup(digitsB - digitsA, "0") & a
            If digitsA > digitsB Then b = StrDup(digitsA - digitsB, "0") & b
            partA = Mid(a, 1, width)
            partB = Mid(b, 1, width)
            ' Drops the compared digits from both strings so the caller's scan resumes after the
            ' number.
            a = Strings.Right(a, Len(a) - width)
            b = Strings.Right(b, Len(b) - width)
            If partA > partB Then
                ' Chr(&HFF) and Chr(0) lead the larger and smaller string, which decides the later
                ' t > t2 test.
                a = Chr(&HFF) & a
                b = Chr(0) & b
            End If
            If partA < partB Then
                a = Chr(0) & a
                b = Chr(&HFF) & b
            End If
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Shared Function IsDigitChar(ByVal a As String) As Boolean
        IsDigitChar = False
        Dim digits As String = "0123456789"
        Try
            If digits.Contains(a) Then IsDigitChar = True
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Function

    Private Sub HandleResetClick(ByVal a As System.Object, ByVal b As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub HandleBackClick(ByVal a As System.Object, ByVal b As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub OnOptionOneClicked(ByVal a As System.Object, ByVal b As System.EventArgs)
        Me.Option1.Checked = True
    End Sub

    Private Sub OnOptionTwoClicked(ByVal a As System.Object, ByVal b As System.EventArgs)
        GetOptionFourth(Me).Checked = True
    End Sub

    Private Sub OnAboutClicked(ByVal a As System.Object, ByVal b As System.EventArgs)
        MsgBox("没有选择序列", MsgBoxStyle.OkOnly, Nothing)
    End Sub

    Private Sub OnFormLoaded(ByVal a As System.Object, ByVal b As System.EventArgs)
        Me.Tag = "工作表序列"
        ExcelTools.ExcelHelper.SetupForm(Me)
    End Sub

    Private Sub OnAddSheetItems(ByVal a As System.Object, ByVal b As System.EventArgs)
        Try
            If GetListItems(Me.List1).Count = 0 Then Return
            Dim X As Integer, n As String
            If Me.List1.SelectedIndex < 0 Then Return
            X = Me.List1.SelectedIndex
            n = CStr(Me.List1.Items(X))
            ' Sheets is one-based, so list index X is sheet X + 1; this assumes List1 lists the
            ' sheets in workbook order.
            ExcelTools.ExcelHelper.ExcelApp.Sheets(X + 1).Move(before:=ExcelTools.ExcelHelper.ExcelApp.Sheets(1))
            Me.List1.Items.RemoveAt(X)
            ' Mirrors the move by putting the name at the top of the main list and selecting it.
            GetListMain(Me).Items.Insert(0, n)
            GetListMain(Me).SelectedIndex = 0
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub OnRemoveSheetItems(ByVal a As System.Object, ByVal b As System.EventArgs)
        Try
            If GetListItems(GetListMain(Me)).Count = 0 Then Exit Sub
            Dim X As Integer, n As String
            If Me.List1.SelectedIndex < 0 Then Exit Sub
            X = GetListMain(Me).SelectedIndex
            n = CStr(Me.List1.Items(X))
            ' Moving after the sheet at position GetSheetCount places the selected sheet last.
            ExcelTools.ExcelHelper.ExcelApp.Sheets(X + 1).Move(after:=ExcelTools.ExcelHelper.ExcelApp.Sheets(GetSheetCount(ExcelTools.ExcelHelper.ExcelApp.Sheets)))
            GetListMain(Me).Items.RemoveAt(X)
            ' The name is appended, matching the sheet's new last position.
            GetListItems(GetListMain(Me)).Add(n)
            Me.List1.SelectedIndex = GetListMain(Me).Items.Count - 1
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Friend Shared Function IsInstanceNull() As Boolean
        Return DefaultInstance Is Nothing
    End Function

    Friend Shared Function GetInstance() As ExcelToolboxForm15
        Return DefaultInstance
    End Function
End Class
