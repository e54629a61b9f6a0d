' Removes part of the text in Excel cells in one of three ways: a fixed count of characters at a
' position, characters next to the first or last occurrence of a delimiter, or a given leading or
' trailing text. Command1_Click checks the inputs, backs up the range or the whole workbook
' through UndoRecord, calls 删除内容 on the active sheet or on each worksheet, and then records one
' undo entry. 删除内容 reads the mode and scope from this dialog's own controls, so those controls act
' as shared state. Instance must be called before Command2_Click, which uses mainForm.
Imports Microsoft.Office.Interop

Public Class DeleteContentDialog

    Dim mainForm As ExcelToolboxForm11

    Public Function Instance(ByRef Frm As ExcelToolboxForm11) As Object
        mainForm = Frm
    End Function

    Private Sub DeleteContentDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Sets the owner window so the dialog stays tied to the host window.
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
    End Sub

    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles Command1.Click
        Try
            ' With no workbook open there is no ActiveSheet to work on, so the click does nothing.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub
            Dim PreSHT As Excel.Worksheet
            PreSHT = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
            Dim Sdjf As String
            Sdjf = tDJF.Text
            ' Sdjf is cleared when delimiter mode is off, so 删除内容 only ever receives a delimiter
            ' in that mode.
            If oDJF.Checked = True Then
                If Sdjf = "" Then
                    MsgBox("", MsgBoxStyle.Information, "提示")
                    tDJF.Focus()
                    Exit Sub
                End If
            Else
                Sdjf = ""
            End If

            If oKTJW.Checked = True Then
                If tKTJW.Text = "" Then
                    MsgBox("" & IIf(oBefore.Checked, "", "") & "", MsgBoxStyle.Information, "提示")
                    tKTJW.Focus()
                    Exit Sub
                End If
            End If

            Dim isQM As Boolean
            isQM = oBefore.Checked
            Dim WZ As Integer
            ' The up-down values are converted to Integer: WZ is the 1-based start position and SL
            ' is how many characters to remove.
            WZ = nPosition.Value
            Dim SL As Integer
            SL = nSCcount.Value

            If FW1.Checked = True Then
                ' The used range is backed up before any cell is changed, so the undo entry
                ' recorded afterwards can restore it.
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet.UsedRange, 0)
                删除内容(isQM, WZ, SL, PreSHT, Sdjf)
            End If

            If FW2.Checked = True Then
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet.UsedRange, 0)
                删除内容(isQM, WZ, SL, PreSHT, Sdjf)
            End If

            If FW3.Checked = True Then
                ' In workbook scope the whole workbook is backed up once, and then each worksheet
                ' is passed in by index.
                ExcelTools.ExcelHelper.UndoRecord.BackupWorkbook(ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook, 1)
                Dim iSHTCount As Integer
                iSHTCount = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.Worksheets.Count
                Dim iSHC As Integer
                For iSHC = 1 To iSHTCount
                    删除内容(isQM, WZ, SL, CType(ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.Worksheets(iSHC), Excel.Worksheet), Sdjf)
                Next iSHC
            End If

            ' One undo entry is recorded after all edits, whichever scope was chosen.
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation("删除段落")

            ' When the keep-open option is checked, the dialog stays up for further runs.
            If chk_PLnotClosing.Checked = True Then
                Me.Activate()
            Else
                Me.Close()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "提示")
        End Try

    End Sub

    ''' <summary>
    ''' The dialog closes itself and then either shows or closes the main form, depending on that
    ''' form's keep-open checkbox.
    ''' </summary>
    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles Command2.Click
        Me.Close()
        If mainForm.chk_PLnotClosing.Checked = True Then
            mainForm.Show()
        Else
            mainForm.Close()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub oBefore_CheckedChanged(sender As Object, e As EventArgs) Handles oBefore.CheckedChanged
        If oBefore.Checked = True Then
            oPosition.Text = "固定位置"
            oDJF.Text = "单价"
            Label2.Text = "整个文档，删除行："
        End If
        If oAfter.Checked = True Then
            oPosition.Text = "固定位置"
            oDJF.Text = "单价"
            Label2.Text = "当单元格长度≥"
        End If
    End Sub

    ''' <summary>
    ''' Changing the position value switches to fixed-position mode.
    ''' </summary>
    Private Sub nPosition_ValueChanged(sender As Object, e As EventArgs) Handles nPosition.ValueChanged
        oPosition.Checked = True
    End Sub

    ''' <summary>
    ''' Clicking the delimiter box or toggling the delete-delimiter option switches to delimiter
    ''' mode.
    ''' </summary>
    Private Sub tDJF_Click(sender As Object, e As EventArgs) Handles tDJF.Click, cheDELdjf.CheckedChanged
        oDJF.Checked = True
    End Sub

    Private Sub tKTJW_Click(sender As Object, e As EventArgs) Handles tKTJW.Click
        oKTJW.Checked = True
    End Sub

    ''' <summary>
    ''' Text mode removes exactly the entered text, so the count controls are hidden while it is
    ''' selected.
    ''' </summary>
    Private Sub oKTJW_CheckedChanged(sender As Object, e As EventArgs) Handles oKTJW.CheckedChanged
        Dim isKTJW As Boolean
        isKTJW = oKTJW.Checked
        LabelSL.Visible = Not isKTJW
        LabelSL2.Visible = Not isKTJW
        nSCcount.Visible = Not isKTJW
    End Sub

    ''' <summary>
    ''' 按固定位置、分隔符或指定文本删除单元格中的部分内容
    ''' </summary>
    ''' <param name="isQM">True-删除之前的内容，False-删除之后的内容</param>
    ''' <remarks></remarks>
    Public Sub 删除内容(ByVal isQM As Boolean, WZ As Integer, SL As Integer, ByRef SH As Excel.Worksheet, ByVal Sdjf As String)
        Dim app As Excel.Application
        app = ExcelTools.ExcelHelper.ExcelApp

        ' SH is ByRef, so when it is Nothing the active sheet replaces it for the caller too.
        If SH Is Nothing Then SH = app.ActiveSheet

        If FW1.Checked = True Then
            If TypeName(app.Selection) <> "" Then Exit Sub
        End If

        ' A sheet with protected contents is skipped with a message instead of raising errors on
        ' write.
        If SH.ProtectContents Then
            MsgBox("" & SH.Name & "", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If

        Dim l_jhFw As Excel.Range
        If FW1.Checked = True Then
            ' The selection is limited to the used range, so cells outside it are not visited;
            ' Intersect yields Nothing when the two do not overlap.
            l_jhFw = app.Intersect(app.Selection, app.ActiveSheet.UsedRange)
        Else
            l_jhFw = SH.UsedRange
        End If
        If l_jhFw Is Nothing Then Exit Sub

        If cKJ.Checked = True Then l_jhFw = ExcelTools.ExcelHelper.UndoRecord.GetConstantCells(l_jhFw)
        If l_jhFw Is Nothing Then Exit Sub

        Dim l_jhFw_inc_Rw As Long
        If FW1.Checked = True Then
            l_jhFw_inc_Rw = ExcelTools.ExcelHelper.CountRangeCells(l_jhFw)
            ' A confirmation is asked only in selection scope, and only when more than 10000 cells
            ' are counted.
            If l_jhFw_inc_Rw > 10000 Then  '如果单元格太多则询问
                If MsgBox("" & l_jhFw_inc_Rw, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "提示") = MsgBoxResult.No Then Exit Sub
            End If
        End If

        Dim tmp0 As String   '单元格原内容
        tmp0 = ""
        Dim tmp As String
        tmp = ""
        Dim tmp2 As String
        tmp2 = ""
        Dim iPos As Integer
        iPos = 0
        Dim R As Integer
        R = 0
        Dim S As Integer
        S = 0
        Dim sKTJW As String
        Dim iWZ As Integer

        Dim rngDG As Excel.Range
        For Each rngDG In l_jhFw
            If Not ExcelToolbox.ToolboxModule.IsErrorValue(rngDG.Value) And TypeName(rngDG.Value) <> "" Then
                tmp0 = CStr(rngDG.Value)
                If tmp0 <> "" Then
                    ' R and iWZ are reset for each cell because the clamps below shrink them to
                    ' fit each cell's length.
                    R = SL
                    iWZ = WZ

                    '固定位置
                    If oPosition.Checked = True Then
                        ' Clamping to Len+1 makes R zero when the position lies past the end, so
                        ' the cell is left unchanged. Example with isQM True: "abcdef", WZ=3, SL=2
                        ' gives Left 2 "ab" plus Right 2 "ef", so the cell becomes "abef".
                        If iWZ > Len(tmp0) + 1 Then iWZ = Len(tmp0) + 1
                        If R > Len(tmp0) - iWZ + 1 Then R = Len(tmp0) - iWZ + 1
                        If isQM Then
                            tmp = Strings.Left(tmp0, iWZ - 1)
                            tmp2 = Strings.Right(tmp0, Len(tmp0) - iWZ + 1 - R)
                        Else
                            ' Here the position counts from the end. Example: "abcdef", WZ=3, R=2
                            ' keeps "ef" on the right and "ab" on the left, which removes "cd".
                            tmp2 = Strings.Right(tmp0, iWZ - 1)
                            tmp = Strings.Left(tmp0, Len(tmp0) - iWZ + 1 - R)
                        End If
                        rngDG.Value = tmp & tmp2
                    End If

                    '分隔符
                    If oDJF.Checked = True Then
                        iPos = InStr(tmp0, Sdjf)
                        ' S is the delimiter length when the delimiter itself is also to be
                        ' removed, and 0 otherwise.
                        S = CInt(IIf(cheDELdjf.Checked, Len(Sdjf), 0))
                        If iPos > 0 Then
                            If isQM Then
                                ' Removes up to R characters before the first delimiter. Example:
                                ' "ab-cd", R=1, S=1 gives "a" plus "cd", so the cell becomes
                                ' "acd".
                                If R > iPos - 1 Then R = iPos - 1
                                tmp = Strings.Left(tmp0, iPos - 1 - R)
                                tmp2 = Strings.Right(tmp0, Len(tmp0) - (iPos - 1) - S)
                            Else
                                ' After mode uses the last occurrence and removes up to R
                                ' characters after it. Example: "ab-cd", R=1, S=1 gives "ab" plus
                                ' "d", so the cell becomes "abd".
                                iPos = InStrRev(tmp0, Sdjf)
                                If R > Len(tmp0) - Len(Sdjf) - (iPos - 1) Then R = Len(tmp0) - Len(Sdjf) - (iPos - 1)
                                tmp = Strings.Left(tmp0, iPos - 1 + Len(Sdjf) - S)
                                tmp2 = Strings.Right(tmp0, Len(tmp0) - Len(Sdjf) - (iPos - 1) - R)
                            End If
                            rngDG.Value = tmp & tmp2
                        End If
                    End If

                    '文本
                    If oKTJW.Checked = True Then
                        sKTJW = tKTJW.Text
                        ' The cell changes only when it begins with the entered text (or, in the
                        ' other direction, ends with it); R is not used in this mode.
                        If isQM Then
                            If tmp0.StartsWith(sKTJW) Then
                                rngDG.Value = Strings.Right(tmp0, Len(tmp0) - Len(sKTJW))
                            End If
                        Else
                            If tmp0.EndsWith(sKTJW) Then
                                rngDG.Value = Strings.Left(tmp0, Len(tmp0) - Len(sKTJW))
                            End If
                        End If
                    End If
                End If
            End If
        Next

        ' The local reference to the Excel application is released.
        app = Nothing
    End Sub

End Class
