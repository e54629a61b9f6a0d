' Finds combinations of selected worksheet numbers whose sum equals a target, from a form that
' works against the running Excel application. RunSearch reads the target and the maximum number
' of groups from the form. It then collects the numeric cells in the selection that are not larger
' than the target, and tests subsets by counting a bitmask upward. Matches can be written to a new
' front sheet, and the first match can be reselected on the source sheet. RecordSubset is a
' recursive search over the class-level table A that logs close combinations into Ss, relying on
' A, Max, Mb1, Mb2, Maxrow, maxwt, Kb1 and cell being set before it runs. Both searches poll
' KEYiN, which the stop button sets, and pump Windows messages so that click can be handled
' mid-search.
Imports Microsoft.Office.Interop.Excel

Public Class SubsetSumForm

#Region "固定字眼"
    ''' <summary>
    ''' Stop request shared by both searches; RunButton_Click sets it and RunSearch clears it at the
    ''' start of each run.
    ''' </summary>
    Dim KEYiN As Boolean
    Dim A(,) As Decimal
    Dim Ss(,) As String
    Dim cell As Object
    Dim Kb1, maxwt, Kb2 As Integer
    Dim Qb2, Qb1, Max As System.Decimal
    ''' <summary>
    ''' No counts recorded combinations in RecordSubset and Maxrow is the count at which it stops;
    ''' Mb1 and Mb2 bound the depth at which combinations are recorded.
    ''' </summary>
    Dim mb, Mb1, Mb2, No, Maxrow As Integer
    ''' <summary>
    ''' kj counts RecordSubset calls for progress updates, L5 counts calls since the last hit, L6
    ''' caps that count when nonzero, and L7 keeps the largest L5 seen at a hit.
    ''' </summary>
    Dim kj, L6, L5, L7 As Long
    Public Structure CellRecord
        Dim Value As System.Decimal
        Dim Address As String
        Dim HasUsed As Boolean
    End Structure
#End Region

    Public Sub New()
        InitializeComponent()
        ' RunSearch takes no parameters, so it is attached here with relaxed delegate conversion
        ' instead of a Handles clause.
        AddHandler Command1.Click, AddressOf RunSearch
    End Sub

    Public Sub RecordSubset(ByVal R As Decimal, ByVal S As String, ByVal I As Integer, ByVal T As Integer)
        Dim J As Integer
        Dim k, X As Decimal
        Dim P002 As String

        If No = Maxrow Then Exit Sub
        kj = kj + 1
        ' The progress bar moves once every 10000 calls and wraps to 0 after 420, so it shows
        ' activity rather than a fraction done; DoEvents lets a stop click be processed.
        If kj Mod 10000 = 0 Then
            If (ProgressBar1.Value >= 420) Then
                ProgressBar1.Value = 0
            Else
                ProgressBar1.Value += 1
            End If
            System.Windows.Forms.Application.DoEvents()
        End If

        ' A stop request closes the form and unwinds the recursion, because each caller also
        ' checks KEYiN before recursing.
        If KEYiN = True Then
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            Me.Close()
            System.Windows.Forms.Application.DoEvents()
            System.Windows.Forms.Application.DoEvents()
            Exit Sub
        End If

        L5 = L5 + 1
        ' With L6 = 0 there is no limit; otherwise a branch is dropped once more than L6 calls
        ' have passed without a hit.
        If L6 <> 0 Then
            If (L5 > L6) Then Exit Sub
        End If

        ' A hit needs one more row whose value lies between R and R + Max. For example, with R =
        ' 10 and Max = 2, values 10, 11 or 12 qualify. The scan ends at the first value above 12,
        ' which relies on column 1 of A rising with the index.
        If (T >= Mb1 And T <= Mb2) Then
            k = R + Max
            For J = 1 To I - 1
                X = A(J, 1)
                If R <= X And X <= k Then          '已找到较和的组合
                    ' With Kb1 = 0 every hit is recorded. Otherwise the path string is a key in
                    ' cell, and a path already present is skipped.
                    If Kb1 = 0 Then
                        No = No + 1
                        ' Rows are stored only while No is below maxwt, but No still counts past
                        ' that, so Maxrow can end the search after Ss is full.
                        If (No < maxwt) Then
                            Ss(No, 0) = CStr(T)
                            Ss(No, 1) = CStr("【" & S & IIf(A(J, 1) < 0, "", "") & A(J, 0))
                            Ss(No, 2) = CStr(S & IIf(A(J, 1) < 0, "", "") & A(J, 0))
                            Ss(No, 3) = CStr(L5)
                        End If
                        If No = Maxrow Then Exit Sub
                    Else
                        P002 = S & IIf(A(J, 1) < 0, "", "") & A(J, 0)
                        If Not cell.Exists(P002) Then
                            cell(P002) = ""
                            No = No + 1
                            If (No < maxwt) Then
                                Ss(No, 0) = CStr(T)
                                Ss(No, 1) = CStr("【" & S & IIf(A(J, 1) < 0, "", "") & A(J, 0))
                                Ss(No, 2) = P002
                                Ss(No, 3) = CStr(L5)
                            End If
                            If No = Maxrow Then Exit Sub
                        End If
                    End If
                    ' A hit resets the no-hit counter that L6 checks, after L7 has taken its peak.
                    If L5 > L7 Then L7 = L5
                    L5 = 0
                ElseIf X > k Then
                    Exit For
                End If
            Next J
        End If

        ' Depth Mb2 is the deepest level, so no further rows are added beyond it.
        If T = Mb2 Then Exit Sub

        ' The descent stops at index 2, so row 1 only ever closes a path in the loop above. A row
        ' is tried only if its value is at most R + Qb1 + Max, and the scan ends when column 2 of
        ' A falls below R.
        For J = I - 1 To 2 Step -1
            If A(J, 1) <= R + Qb1 + Max Then
                If A(J, 2) < R Then Exit For
                If Not KEYiN Then
                    RecordSubset(R - A(J, 1), S & IIf(A(J, 1) < 0, "", "") & A(J, 0), J, T + 1)
                End If
            End If
        Next J
    End Sub
    Private Sub SetFormIcon(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Icon = ExcelTools.ExcelHelper.GetAppIcon(Me)
    End Sub
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub
    Private Sub RunButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RunButton.Click
        KEYiN = True
    End Sub
    Private Sub ResultTextBox_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ResultTextBox.TextChanged
        ' Setting Text here raises TextChanged again, and the second pass finds the value in
        ' range. For example, "-5" becomes "1" and "250" becomes "100" before the scroll bar is
        ' synced.
        If (Val(ResultTextBox.Text) < 0) Then ResultTextBox.Text = "1"
        If (Val(ResultTextBox.Text) > 100) Then ResultTextBox.Text = "100"
        VScroll1.Value = Val(ResultTextBox.Text)
    End Sub
    Private Sub VScroll1_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles VScroll1.Scroll
        ' Mirrors the scroll position into the text box, which in turn fires the clamp above.
        ResultTextBox.Text = VScroll1.Value
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        MsgBox("【本模块由王明教授提供。】" _
        & "感谢王明教授在版内工作，希望大家能够多多支持。" _
        & "", MsgBoxStyle.OkOnly, Nothing)
    End Sub
    ''' <summary>
    ''' Each matching subset increments U, and the loop stops once U exceeds T, the number of groups
    ''' asked for. Any exception restores the input controls and Excel screen updating in the Catch
    ''' block.
    ''' </summary>
    Private Sub RunSearch()      '开始查询
        Try
            Dim R As System.Decimal, T As Integer, Ic As Decimal, Cou As Integer
            Dim W, U, V, D, p, xh, cou2 As Integer
            Dim s002 As Boolean
            Dim Sr As System.Decimal, Rr As String
            Dim Wk1, Wk2 As Worksheet
            Dim zq As Range
            Dim cel As Range
            Dim iOut() As Integer
            Dim Ck1, Ck2, Ck3 As Boolean

            ReDim iOut(0)
            Wk1 = Nothing
            Ck1 = SummaryCheck.Checked
            Cou = 0
            Cou2 = 0

            ' A blank or zero target returns focus to the box without starting a run.
            If Val(TargetTextBox.Text) = 0 Then TargetTextBox.Focus() : Exit Sub
            R = CDec(TargetTextBox.Text)
            T = CInt(Me.ResultTextBox.Text)
            If Me.Check1.CheckState = CheckState.Checked Then
                Ck2 = True
            Else
                Ck2 = False
            End If
            If Me.Check2.CheckState = CheckState.Checked Then
                Ck3 = True
            Else
                Ck3 = False
            End If

            KEYiN = False
            Dim xlDisp As Microsoft.Office.Interop.Excel.Application = ExcelTools.ExcelHelper.ExcelApp
            If R = 0 Then Exit Sub
            If T <= 0 Then Exit Sub

            If TypeName(xlDisp.Selection) = "Range" Then
            Else
                MsgBox("无效的选择操作，仅支持单元格区范围的选择！", MsgBoxStyle.Critical, " 提 示 ")
                Me.Close()
                Exit Sub
            End If
            Wk2 = xlDisp.ActiveSheet
            ' Intersecting with UsedRange keeps a whole-column selection from walking millions of
            ' empty cells.
            zq = xlDisp.Intersect(xlDisp.Selection, Wk2.UsedRange)
            If zq Is Nothing Then
                MsgBox("所选区域没有可用数据！", MsgBoxStyle.Critical, " 提 示 ")
                Me.Close()
                Exit Sub
            End If

            Dim ktDk(0) As Decimal
            Dim SjAzb(0) As String

            For Each cel In zq
                ' Only cells whose value type is Decimal, String or Double are considered, and
                ' strings must also be numeric.
                If (InStr("DecimalStringDouble", TypeName(cel.Value)) > 0) Then
                    If Not IsNumeric(cel.Value) Then Continue For
                    Ic = cel.Value

                    ' With SummaryCheck ticked the displayed text is used instead of the stored
                    ' value, so a number shown rounded is summed as shown. Text carrying either
                    ' unit marker aborts the run, since it would not match the stored magnitude.
                    If Ck1 Then
                        If InStr(CStr(cel.Text), "万") > 0 Or InStr(cel.Text, "K") > 0 Then
                            Me.Close()
                            MsgBox("单元格【" + cel.Address(False, False) + "】数据含有万或K，已跳出。", MsgBoxStyle.Information, " 提 示 ")
                            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                            Exit Sub
                        End If
                        Ic = cel.Text
                    End If

                    ' Values above the target are dropped; the rest go into ktDk and SjAzb from
                    ' index 1, keeping value and address at the same index.
                    If (Ic > R) Then Continue For
                    ReDim Preserve ktDk(0 To UBound(ktDk) + 1)
                    ReDim Preserve SjAzb(0 To UBound(SjAzb) + 1)
                    ktDk(UBound(ktDk)) = Ic
                    SjAzb(UBound(SjAzb)) = cel.Address(False, False)
                End If
            Next cel
            U = 1
            V = 1
            Dim c() As Decimal
            ReDim c(0)
            Dim out(0) As String
            Dim ok78 As Boolean = False

            ' While searching, the start and close buttons and the inputs are locked and only the
            ' stop button is shown.
            ProgressBar1.Visible = True
            Command1.Visible = False
            Command2.Visible = False
            TargetTextBox.ReadOnly = True
            ResultTextBox.ReadOnly = True
            VScroll1.Enabled = False
            RunButton.Visible = True

            ProgressBar1.Value = 0
            ' Screen updating is switched on and off again so the form can be refreshed and drawn
            ' once before the long loop holds the thread.
            xlDisp.ScreenUpdating = True
            xlDisp.ScreenUpdating = False
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()
            xlDisp.ScreenUpdating = False

            Do
                Sr = 0 : p = 0
                ' Only while the first match is still being sought are the picked indices gathered
                ' in iOut. It is cleared on every try until a match moves U past 1, leaving it
                ' holding exactly the first matching subset.
                If (U = 1) And Ck2 = True Then
                    ReDim iOut(0)
                End If
                D = V

                ' Cou starts at 0, so the bar moves on the first pass and then every 100000
                ' subsets.
                If Cou Mod 100000 = 0 Then
                    If (ProgressBar1.Value >= 420) Then
                        ProgressBar1.Value = 0
                    Else
                        ProgressBar1.Value += 1
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End If

                If KEYiN = True Then
                    xlDisp.ScreenUpdating = True
                    Me.Close()
                    System.Windows.Forms.Application.DoEvents()
                    System.Windows.Forms.Application.DoEvents()
                    Exit Sub
                End If

                ' Each bit of V picks one cell: V = 5 (binary 101) sums cells 1 and 3. The loop
                ' stops once the remaining bits are zero, so every picked cell is summed,
                ' negative ones too.
                For W = 1 To UBound(ktDk)
                    If (D Mod 2 = 1) Then            '如果不为偶数
                        p = p + 1
                        ' c is resized to the current pick count each time, so after the loop it
                        ' holds just this subset's values.
                        ReDim Preserve c(0 To p)
                        c(p) = ktDk(W)
                        Sr = Sr + ktDk(W)
                        If (U = 1) And Ck2 = True Then
                            ReDim Preserve iOut(0 To UBound(iOut) + 1)
                            iOut(UBound(iOut)) = W
                        End If
                    End If
                    D = Int(D / 2)
                    If (D = 0) Then Exit For
                Next W

                ' The For loop runs to its end only when D is still nonzero after the last cell.
                ' With 3 cells that first happens at V = 8 (binary 1000), where no low bit adds a
                ' value, so this ends the enumeration after every subset.
                If (W > UBound(ktDk)) Then Exit Do

                ' Matching uses exact Decimal equality, so for example 0.1 + 0.2 matches a target
                ' of 0.3 with no rounding slack.
                If (Sr = R) Then
                    s002 = True
                    If Ck3 = True Then
                        If (ok78 = False) Then
                            ' The result sheet is created only on the first match, placed before
                            ' the first sheet.
                            Wk1 = xlDisp.Sheets.Add(before:=xlDisp.Sheets(1))
                            ok78 = True
                        End If

                        With Wk1
                            ' Each group gets its own column U, with a heading in row 2 and its
                            ' values from row 3 down.
                            .Cells(2, U).Value = "组" & CStr(U)
                            For xh = 1 To UBound(c)
                                .Cells(xh + 2, U).Value = c(xh)
                            Next xh
                        End With
                    End If

                    ReDim c(0)
                    U = U + 1
                End If
                If (U > T) Then Exit Do

                V = V + 1
                Cou = Cou + 1
            Loop

            ' Formatting runs only if a result sheet was made; U - 1 is then the number of group
            ' columns written.
            If (ok78) And Ck3 Then
                With Wk1
                    .Cells.Font.Name = "宋体" : .Cells.Font.Size = 9
                    .Cells.ShrinkToFit = True
                    .Cells.NumberFormatLocal = "^-0."
                    .Rows.RowHeight = 15
                    .Rows(2).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
                    .Cells(1, 1).Value = "【" & CStr(R) & " 】"
                    .Cells(1, 1).Font.Bold = False
                    .Range(.Cells(2, 1), (.Cells(2, U - 1))).Interior.ColorIndex = 24
                    .Range(.Cells(2, 1), (.Cells(.UsedRange.Rows.Count, U - 1))).Borders.LineStyle = XlLineStyle.xlContinuous
                    .Range(.Cells(2, 1), (.Cells(.UsedRange.Rows.Count, U - 1))).Borders.Weight = XlBorderWeight.xlThin
                End With

                xlDisp.ActiveWindow.DisplayGridlines = False               '不划网格
                xlDisp.ActiveWindow.DisplayZeros = False
                xlDisp.ScreenUpdating = True
                xlDisp.ActiveWindow.SplitRow = 2
                xlDisp.ActiveWindow.FreezePanes = True
                xlDisp.ScreenUpdating = True
            End If

            If (s002 And Ck2) Then              '标注非跨表特征值
                Wk2.Activate()
                ' out is grown to match iOut, and each picked index maps back through SjAzb to its
                ' source address.
                ReDim Preserve out(0 To UBound(iOut))
                For xh = 1 To UBound(iOut)
                    out(xh) = SjAzb(iOut(xh))

                    ' The first address starts the range and later ones are added with Union, so
                    ' one Select highlights every cell of the first match.
                    If (xh = 1) Then
                        zq = xlDisp.Range(out(xh))
                    Else
                        zq = xlDisp.Union(zq, xlDisp.Range(out(xh)))
                    End If
                Next xh

                ' When the stored SelectionSetting is non-empty, it is blanked for the duration of
                ' the Select and then written back, so anything reading it during the selection
                ' sees an empty value.
                Rr = ExcelTools.ExcelHelper.ReadSetting("SelectionSetting")
                If (Rr <> "") Then
                    ExcelTools.ExcelHelper.WriteSetting("SelectionSetting", "")
                    zq.Select()
                    ExcelTools.ExcelHelper.WriteSetting("SelectionSetting", Rr)
                Else
                    zq.Select()
                End If
            End If

            xlDisp.ScreenUpdating = True

            xlDisp = Nothing

            Me.Close()
            ' s002 is set on any match, so the final message reports whether at least one subset
            ' summed to the target.
            If s002 Then
                Rr = "【完成】"
            Else
                Rr = "【无查询结果】"
            End If
            MsgBox(Rr, MsgBoxStyle.Information, " 提 示 ")
        Catch ex As Exception
            ' Puts the form back into its input state so another search can be started after the
            ' error message.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ProgressBar1.Visible = False
            Command1.Visible = True
            Command2.Visible = True
            TargetTextBox.ReadOnly = False
            ResultTextBox.ReadOnly = False
            VScroll1.Enabled = True
            RunButton.Visible = False
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub LinkLabel2_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        MsgBox("【计算时请不要使用除工具栏以外的操作，防止误操作导致本窗口出现崩溃！】" _
        & "", MsgBoxStyle.Information, " 提 示 ")
    End Sub
    Private Sub RadioButton1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RadioButton1.Click
        RadioButton4.Visible = True
        NumericUpDown1.Visible = True
        NumericUpDown2.Visible = True
    End Sub
    Private Sub RadioButton2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RadioButton2.Click
        RadioButton4.Visible = False
        NumericUpDown1.Visible = False
        NumericUpDown2.Visible = False
        RadioButton3.Checked = True
    End Sub


    Private Sub NumericUpDown1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NumericUpDown1.Click
        RadioButton4.Checked = True
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' Keeps the second value at or above the first; the same rule runs when either box
        ' changes.
        If NumericUpDown2.Value < NumericUpDown1.Value Then NumericUpDown2.Value = NumericUpDown1.Value
    End Sub

    Private Sub NumericUpDown2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NumericUpDown2.Click
        RadioButton4.Checked = True
    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NumericUpDown2.ValueChanged
        If NumericUpDown2.Value < NumericUpDown1.Value Then NumericUpDown2.Value = NumericUpDown1.Value
    End Sub

End Class
