' Event handlers and one text routine for a WinForms dialog that works on Excel cells.
' RunProcessing restores a saved colour and the last selected tab, then resets each listed combo
' box to its first entry. It finally clears _isInitialized, which ShowTabMessage checks before it
' saves the current tab index. 字符处理 reads one cell's text character by character against a Like
' pattern chosen by LX. It builds a string from either the matching or the non-matching runs,
' joined by JGF. The remaining handlers close the form, mirror one radio state onto checkboxes,
' check radio buttons or pass the form to RunWorkbookAction.
Imports Excel = Microsoft.Office.Interop.Excel
Imports ExcelTools

Partial Public Class ExcelToolboxForm17
    Inherits Form

    ''' <summary>
    ''' Guard for ShowTabMessage: the tab index is written to settings only while this is False, and
    ''' RunProcessing leaves it False when it finishes.
    ''' </summary>
    Private _isInitialized As Boolean

    Private Sub RunProcessing(ByVal sender As Object, ByVal e As EventArgs)
        Dim n As String
        Try
            ' The stored value is an ARGB integer. An empty setting keeps the designer colours. A
            ' non-numeric one makes CInt throw, which MsgErr reports while the rest of the setup
            ' still runs.
            n = ExcelHelper.ReadSetting(ResourceStrings.StringTable.GetString(336714))
            If n <> "" Then
                ReadColorButton(Me).BackColor = Color.FromArgb(CInt(n))
                lblSL.ForeColor = ReadColorButton(Me).BackColor
            End If
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
        Me.Owner = ExcelHelper.GetOwnerForm(Me)
        ' The saved tab index is converted with CInt outside the Try, so an unparsable value
        ' throws here.
        TabControl1.SelectedIndex = CInt(DirectCast(ParseInputText(ResourceStrings.StringTable.GetString(336750)), String))
        ' Each combo is reset to its first item, and a combo with no items would throw
        ' ArgumentOutOfRangeException.
        ReadR2Com(Me).SelectedIndex = 0
        R1SxCombo.SelectedIndex = 0
        LB_Com21.SelectedIndex = 0
        ReadLBCom22(Me).SelectedIndex = 0
        ReadLBCom31(Me).SelectedIndex = 0
        LB_Com32.SelectedIndex = 0
        ReadDCR2Com(Me).SelectedIndex = 0
        R3Combo.SelectedIndex = 0
        ZZ_CYcom.SelectedIndex = 0
        YsCombo.SelectedIndex = 0
        _isInitialized = False
    End Sub

    Private Sub ShowTabMessage(ByVal sender As Object, ByVal e As EventArgs)
        If Not _isInitialized Then
            ' The tab index is stored as a string so RunProcessing can restore it on the next
            ' opening.
            ExcelHelper.WriteSetting(DirectCast(BoxInt(336750), String), CStr(TabControl1.SelectedIndex))
        End If
    End Sub

    Private Sub CloseMainForm(ByVal sender As Object, ByVal e As EventArgs)
        Close()
    End Sub

    ''' <summary>
    ''' Returns an empty string for an empty cell or for a cell whose text equals a fixed table
    ''' value. With IsQZF True the matching runs are kept; otherwise the non-matching runs are kept.
    ''' In both cases JGF marks each boundary between kept runs.
    ''' </summary>
    Public Function 字符处理(ByVal R As Excel.Range, ByVal LX As String, ByVal IsQZF As Boolean, ByVal JGF As String) As String
        Dim TXT As String = ""
        Dim 临时 As String = ""
        Dim T As String = ""
        Dim 模式 As String = ""
        Dim 前一 As Boolean = False
        Dim 匹配 As Boolean
        Dim 位置 As Integer

        If ExcelHelper.IsEmptyValue(R.Value) OrElse R.Value.ToString = DirectCast(BoxInt(21124), String) Then
            Return 临时
        End If
        TXT = CStr(R.Value)

        ' An LX outside the six cases leaves 模式 empty, and a single character never matches an
        ' empty Like pattern, so every character counts as non-matching.
        Select Case LX
            Case ResourceStrings.StringTable.GetString(2288)
                模式 = DirectCast(BoxInt(313206), String)
            Case DirectCast(BoxInt(332628), String)
                模式 = DirectCast(BoxInt(336786), String)
            Case ResourceStrings.StringTable.GetString(332614)
                模式 = DirectCast(BoxInt(336806), String)
            Case DirectCast(BoxInt(336666), String)
                模式 = DirectCast(BoxInt(336832), String)
            Case DirectCast(BoxInt(332606), String)
                模式 = DirectCast(BoxInt(336852), String)
            Case DirectCast(BoxInt(336774), String)
                模式 = ResourceStrings.StringTable.GetString(336866)
        End Select

        For 位置 = 1 To Len(TXT)
            匹配 = False
            T = Mid(TXT, 位置, 1)
            If T Like 模式 Then 匹配 = True

            ' In this mode, either of two specific characters counts as a match only when it is
            ' not the last character and the next character matches a fixed pattern.
            If LX = DirectCast(BoxInt(336774), String) And (T = ResourceStrings.StringTable.GetString(5236) Or T = ResourceStrings.StringTable.GetString(29170)) Then
                If 位置 = 1 Then
                    If Len(TXT) = 1 Then
                        匹配 = False
                    ElseIf Mid(TXT, 2, 1) Like ResourceStrings.StringTable.GetString(336852) Then
                        匹配 = True
                    Else
                        匹配 = False
                    End If
                ElseIf 位置 = Len(TXT) Then
                    匹配 = False
                ElseIf Mid(TXT, 位置 + 1, 1) Like ResourceStrings.StringTable.GetString(336852) Then
                    匹配 = True
                Else
                    匹配 = False
                End If
            End If

            If 位置 = 1 Then 前一 = 匹配

            ' Example with characters N M M N M and JGF ",": keeping matches gives "m2m3,m5", and
            ' keeping non-matches gives "n1,n4," before the trailing trim.
            If IsQZF Then
                If 匹配 Then 临时 = 临时 & T
                If 位置 > 1 Then
                    If Not 匹配 Then
                        If 前一 Then 临时 = 临时 & JGF
                    End If
                End If
            Else
                If Not 匹配 Then 临时 = 临时 & T
                If 位置 > 1 Then
                    If 匹配 Then
                        If Not 前一 Then 临时 = 临时 & JGF
                    End If
                End If
            End If

            前一 = 匹配
        Next

        ' Only one trailing JGF is removed, and only when the result is longer than JGF, so a
        ' result equal to JGF is returned unchanged.
        If Len(JGF) > 0 Then
            If Len(临时) > Len(JGF) Then
                If Strings.Right(临时, Len(JGF)) = JGF Then
                    临时 = Strings.Left(临时, Len(临时) - Len(JGF))
                End If
            End If
        End If

        ' The prefix is added only when the result equals a fixed table value and is numeric. It
        ' must also be longer than 11 characters without a given character, or start with a given
        ' character.
        If 临时.ToString = ResourceStrings.StringTable.GetString(11418) Then
            If IsNumeric(临时) Then
                If (Len(临时) > 11 AndAlso Not 临时.Contains(ResourceStrings.StringTable.GetString(29170))) OrElse Mid(临时, 1, 1) = ResourceStrings.StringTable.GetString(11050) Then
                    临时 = ResourceStrings.StringTable.GetString(19512) & 临时
                End If
            End If
        End If

        Return 临时
    End Function

    Private Sub UpdateBlankCheckBoxes(ByVal sender As Object, ByVal e As EventArgs)
        ' All four blank-related checkboxes follow the state of this radio button.
        If ReadR3(Me).Checked Then
            CheckBox1.Checked = True
            cAllBlank.Checked = True
            ReadCheckBox2(Me).Checked = True
            ChkBlankStr.Checked = True
        Else
            CheckBox1.Checked = False
            cAllBlank.Checked = False
            CheckBox2.Checked = False
            ReadChkBlankStr(Me).Checked = False
        End If
    End Sub

    Private Sub InitializeFormState(ByVal sender As Object, ByVal e As EventArgs)
        ExcelHelper.SetupForm(Me)
    End Sub

    ''' <summary>
    ''' This handler and RefreshFormState both run the same workbook action on this form.
    ''' </summary>
    Private Sub ExecuteWorkbookAction(ByVal sender As Object, ByVal e As EventArgs)
        RunWorkbookAction(Me)
    End Sub

    Private Sub CloseFormOnExit(ByVal sender As Object, ByVal e As EventArgs)
        Close()
    End Sub

    ''' <summary>
    ''' Each of these handlers checks one radio button, and WinForms unchecks the other radio
    ''' buttons in the same container.
    ''' </summary>
    Private Sub EnableRadioOptionTwo(ByVal sender As Object, ByVal e As EventArgs)
        Radio2Alt.Checked = True
    End Sub

    Private Sub EnableRadioOptionOne(ByVal sender As Object, ByVal e As EventArgs)
        ReadR4(Me).Checked = True
    End Sub

    Private Sub EnableRadioOptionFive(ByVal sender As Object, ByVal e As EventArgs)
        Radio5.Checked = True
    End Sub

    Private Sub EnableRadioOptionSix(ByVal sender As Object, ByVal e As EventArgs)
        Radio6.Checked = True
    End Sub

    Private Sub EnableRadioOptionSeven(ByVal sender As Object, ByVal e As EventArgs)
        Radio7.Checked = True
    End Sub

    Private Sub EnableRadioOptionEight(ByVal sender As Object, ByVal e As EventArgs)
        RadioOption8.Checked = True
    End Sub

    Private Sub RefreshFormState(ByVal sender As Object, ByVal e As EventArgs)
        RunWorkbookAction(Me)
    End Sub

    ''' <summary>
    ''' Like CloseMainForm and CloseFormOnExit, this handler only calls Close on the form.
    ''' </summary>
    Private Sub CloseFormNow(ByVal sender As Object, ByVal e As EventArgs)
        Close()
    End Sub
End Class
