' A settings form for marking text inside Excel cells, plus the marking routine itself. The load
' handler reads the mark font color, the fill color, three check boxes and the FW index from
' stored settings, with IsLoading set so the change handlers do not write those values straight
' back. After loading, each control handler saves its own value. FindAndMark colors, bolds or
' fills matches using the two preview boxes' colors. It takes a regex path when SearchPattern is
' set and a plain substring path otherwise.
Imports Microsoft.Office.Interop
Imports System.Text.RegularExpressions
Imports ExcelTools

Public Class ExcelToolboxForm8
    ''' <summary>
    ''' Set only through Instance, which must be called before Button1 is clicked.
    ''' </summary>
    Private Frm As ExcelToolboxForm11
    Private SearchPattern As Regex
    Private IsLoading As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Function Instance(ByRef Frm As ExcelToolboxForm11) As Object
        Me.Frm = Frm
        Return Nothing
    End Function

    ' form加载
    Private Sub ExcelToolboxForm8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            IsLoading = True
            Me.Owner = ExcelHelper.GetOwnerForm(Me)

            Dim sColor As Integer
            Dim bColor As Integer

            ' Val returns 0 for a missing or empty setting, so 0 means the default color is used.
            sColor = CInt(Val(ExcelHelper.ReadSetting(CStr(GetResourceString(115590)))))
            If sColor = 0 Then
                sColor = 13382655
            End If
            LogoPictureBox.BackColor = ColorTranslator.FromOle(sColor)

            bColor = CInt(Val(ExcelHelper.ReadSetting(CStr(GetResourceString(115612)))))
            If bColor = 0 Then
                bColor = RGB(192, 255, 192)
            End If
            StatusPictureBox.BackColor = ColorTranslator.FromOle(bColor)

            ' chkColor is checked unless the stored value equals this resource string. Its change
            ' handler stores an empty string when checked, so the value survives a save and
            ' reload.
            If ExcelHelper.ReadSetting(CStr(GetResourceString(115638))) = CStr(GetResourceString(3142)) Then
                chkColor.Checked = False
            Else
                chkColor.Checked = True
            End If

            If ExcelHelper.ReadSetting(CStr(GetResourceString(115658))) <> CStr(GetResourceString(7694)) Then
                chkFontBold.Checked = False
            Else
                chkFontBold.Checked = True
            End If

            If ExcelHelper.ReadSetting(CStr(GetResourceString(115676))) = CStr(GetResourceString(7694)) Then
                chkBJS.Checked = True
            Else
                chkBJS.Checked = False
            End If

            ' The index is set to 0 first, then to the stored one. An out-of-range stored index
            ' throws, and the Catch clears IsLoading.
            If FW.SelectedIndex < 0 Then
                FW.SelectedIndex = 0
            End If
            FW.SelectedIndex = CInt(Val(ExcelHelper.ReadSetting(CStr(GetResourceString(115696)))))

            IsLoading = False
        Catch ex As Exception
            IsLoading = False
            ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
        If Frm.chk_PLnotClosing.Checked Then
            Frm.Show()
        Else
            Frm.Close()
        End If
    End Sub

    Private Sub FindAndMark(ByRef Rng1 As Excel.Range, ByVal s As String, ByVal m_Cells As Boolean, ByVal Cello As Boolean, ByVal chF As Boolean, ByVal BH As Boolean)
        Dim r As Object
        Dim Lie As Integer
        Dim cR As Excel.Range
        Dim cc As Excel.Range
        Dim mch As Match
        Dim v As String
        Dim markFontColor As Integer
        Dim markBackColor As Integer

        ' The preview boxes hold the current colors. ToOle turns them back into the integer form
        ' that Excel's Color properties expect.
        Lie = 0
        markFontColor = ColorTranslator.ToOle(LogoPictureBox.BackColor)
        markBackColor = ColorTranslator.ToOle(StatusPictureBox.BackColor)

        ' If TrimRange returns Nothing, nothing is marked.
        cR = ExcelHelper.TrimRange(Rng1, 7)
        If cR Is Nothing Then
            Exit Sub
        End If

        For Each cc In cR
            r = cc.Value
            If Not ExcelToolbox.ToolboxModule.IsErrorValue(r) And r IsNot Nothing Then
                v = CStr(r)
                ' Error values, Nothing and empty text are skipped.
                If v <> "" Then
                    If SearchPattern IsNot Nothing Then
                        '按正则表达式标记每个匹配
                        If SearchPattern.IsMatch(v) Then
                            For Each mch In SearchPattern.Matches(v)
                                If Cello Then
                                    ' Match.Index is zero-based, but Characters is one-based. For
                                    ' "abcab" and pattern "ab", the matches at 0 and 3 become
                                    ' Characters(1,2) and Characters(4,2).
                                    cc.Characters(mch.Index + 1, mch.Length).Font.Color = markFontColor
                                End If
                                If chF Then
                                    cc.Characters(mch.Index + 1, mch.Length).Font.Bold = True
                                End If
                                If BH Then
                                    ' The fill applies to the whole cell, not just the match.
                                    cc.Interior.Color = markBackColor
                                End If
                            Next
                        End If
                    Else
                        ' When m_Cells is true, both sides are upper-cased, so the match ignores
                        ' case. For "Hello" and "LL", InStr returns 3 and Characters(3,2) is
                        ' marked. Only the first occurrence is found on this path.
                        If m_Cells Then
                            Lie = InStr(UCase(v), UCase(s), CompareMethod.Binary)
                        Else
                            Lie = InStr(v, s, CompareMethod.Binary)
                        End If
                        If Lie > 0 Then
                            If Cello Then
                                cc.Characters(Lie, Len(s)).Font.Color = markFontColor
                            End If
                            If chF Then
                                cc.Characters(Lie, Len(s)).Font.Bold = True
                            End If
                            If BH Then
                                cc.Interior.Color = markBackColor
                            End If
                        End If
                    End If
                End If
            End If
        Next
    End Sub

    Private Sub FW_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FW.SelectedIndexChanged
        ' When loading, the loop body is skipped. Otherwise it runs once and exits.
        Do Until IsLoading
            ExcelHelper.WriteSetting(CStr(GetResourceString(115696)), CStr(FW.SelectedIndex))
            Exit Sub
        Loop
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim i As Integer
        Dim oRange As Excel.Range
        Dim objFontColor As Object
        Dim Rng As Excel.Range

        Try
            Dim xlApp As Excel.Application = ExcelHelper.ExcelApp
            ' The form is hidden while Excel's dialog is open. The user's selection is kept so it
            ' can be restored afterwards.
            Me.Hide()
            Rng = CType(xlApp.Selection, Excel.Range)
            oRange = xlApp.ActiveCell
            oRange.Select()
            ' A DBNull ColorIndex is set to none before the current fill is saved.
            If IsDBNull(oRange.Interior.ColorIndex) Then _
            oRange.Interior.ColorIndex = Excel.XlColorIndex.xlColorIndexNone

            objFontColor = oRange.Interior.Color

            ' The built-in Patterns dialog edits the active cell's fill directly, and the chosen
            ' color is read back from that cell.
            xlApp.Dialogs(Excel.XlBuiltInDialog.xlDialogPatterns).Show()
            '显示图案

            i = CInt(oRange.Interior.ColorIndex)
            ' These are Excel's xlColorIndexNone and xlColorIndexAutomatic values. When the result
            ' is no fill or automatic, nothing is saved.
            If i <> -4142 And i <> -4105 Then
                ExcelHelper.WriteSetting(CStr(GetResourceString(115612)), CStr(oRange.Interior.Color))
                StatusPictureBox.BackColor = ColorTranslator.FromOle(CInt(oRange.Interior.Color))
            End If

            ' The cell's own fill is put back, so choosing a color leaves the sheet unchanged.
            oRange.Interior.Color = objFontColor
            Rng.Select()
            Me.Show()
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub


#Region "私有功能"


    Private Sub chkColor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkColor.CheckedChanged
        If CBool(IsLoading = False) Then
            ' This writes an empty string when checked, which matches the test in the load
            ' handler.
            ExcelHelper.WriteSetting(CStr(GetResourceString(115638)), CStr(IIf(chkColor.Checked, "", GetResourceString(3142))))
        End If
    End Sub

    Private Sub chkFontBold_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFontBold.CheckedChanged
        If CBool(IsLoading = False) Then
            ' chkFontBold and chkBJS store the same resource string when checked, which is the
            ' value the load handler tests for.
            ExcelHelper.WriteSetting(CStr(GetResourceString(115658)), CStr(IIf(chkFontBold.Checked, GetResourceString(7694), "")))
        End If
    End Sub

    Private Sub chkBJS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBJS.CheckedChanged
        Do Until IsLoading
            ExcelHelper.WriteSetting(CStr(GetResourceString(115676)), CStr(IIf(chkBJS.Checked, GetResourceString(7694), "")))
            Exit Sub
        Loop
    End Sub

    ''' <summary>
    ''' Returns Object, so callers wrap the result in CStr.
    ''' </summary>
    Friend Shared Function GetResourceString(ByVal id As Integer) As Object
        Return ResourceLoader.StringResources.GetString(id)
    End Function

#End Region
End Class
