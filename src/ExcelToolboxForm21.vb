' Masks characters of cell text with asterisks in the active Excel workbook, based on the position
' option and scope option chosen on this form. Command1_Click turns the option radios and spin
' values into a mode (1 leading, 2 trailing, 3 inclusive range) with start and end positions. It
' backs up the target for undo, then passes each target range to SetAsterisks, which rewrites the
' cells. The spin handlers select their matching option once loading ends, and Command2 closes or
' reactivates the linked ExcelToolboxForm11.
Imports Excel = Microsoft.Office.Interop.Excel

Public Class ExcelToolboxForm21
    ''' <summary>
    ''' Set only through Instance; Command2_Click dereferences it, so Instance must be called before
    ''' that button is clicked.
    ''' </summary>
    Dim TglPL As ExcelToolboxForm11
    ''' <summary>
    ''' Stays True until Load ends, so spin value changes raised while the form is being built do
    ''' not select an option.
    ''' </summary>
    Dim toggle = True
    Dim U As Boolean = False

    Private Sub ExcelToolboxForm21_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        U = True
    End Sub

    Public Function Instance(ByRef Frm As ExcelToolboxForm11)
        TglPL = Frm
    End Function


    Private Sub ExcelToolboxForm21_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
        toggle = False
    End Sub

    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles Command2.Click
        Me.Close()
        If TglPL.chk_PLnotClosing.Checked = False Then
            TglPL.Close()
        Else
            TglPL.Activate()
        End If
    End Sub

    ''' <summary>
    ''' After loading, adjusting a spin selects the option it belongs to, so the numbers the user
    ''' changed are the ones Command1_Click reads.
    ''' </summary>
    Private Sub Spin1_ValueChanged(sender As Object, e As EventArgs) Handles Spin1.ValueChanged
        If toggle = False Then
            Me.YOption1.Checked = True
        End If
    End Sub

    Private Sub Spin2_ValueChanged(sender As Object, e As EventArgs) Handles Spin2.ValueChanged
        If toggle = False Then
            Me.YOption2.Checked = True
        End If
    End Sub

    Private Sub Spin31_ValueChanged(sender As Object, e As EventArgs) Handles Spin31.ValueChanged, Spin32.ValueChanged
        If toggle = False Then
            Me.YOption3.Checked = True
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ExcelTools.ExcelHelper.CloseForm(Me)
    End Sub

    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles Command1.Click
        ' 模式 stays 0 when no position option is checked; SetAsterisks then matches no mode and
        ' writes no cell.
        Dim 模式 As Integer, 起始 As Integer, 结束 As Integer, ws As Excel.Worksheet, rng As Excel.Range
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox("没有文件不需要预览,批量打印请先选择文件夹", vbInformation, "")
                Exit Sub
            End If

            ws = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
            模式 = 0
            起始 = 0
            结束 = 0

            If Me.YOption1.Checked = True Then
                模式 = 1
                起始 = Me.Spin1.Value
            End If

            If Me.YOption2.Checked = True Then
                模式 = 2
                起始 = Me.Spin2.Value
            End If

            If Me.YOption3.Checked = True Then
                模式 = 3
                起始 = Me.Spin31.Value
                结束 = Me.Spin32.Value
                ' Mode 3 requires the start to be no greater than the end, which keeps the
                ' asterisk count 结束 - 开始 + 1 in SetAsterisks positive.
                If 起始 > 结束 Then
                    MsgBox("", vbInformation, "")
                    Exit Sub
                End If
            End If

            ' The selection and used-range scopes act only on the active sheet, so its protection
            ' is checked first; the workbook scope skips protected sheets inside its loop instead.
            If FwOption1.Checked = True OrElse FwOption2.Checked = True Then
                If ws.ProtectContents = True Then
                    MsgBox("本表格工作表已被保护，设置预览或打印会失败，是否先取消保护？", vbInformation, "")
                    Exit Sub
                End If
            End If

            If FwOption1.Checked = True Then
                If TypeName(ExcelTools.ExcelHelper.ExcelApp.Selection) <> "" Then Exit Sub
                rng = ExcelTools.ExcelHelper.ExcelApp.Selection
                ' Limits the work to the used area; Intersect returns Nothing when the selection
                ' lies wholly outside it.
                rng = ExcelTools.ExcelHelper.ExcelApp.Intersect(rng, ws.UsedRange)
                If rng Is Nothing Then
                    MsgBox("", vbInformation, "")
                    Exit Sub
                End If
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(rng, 0)
                SetAsterisks(rng, 模式, 起始, 结束)
            End If

            If FwOption2.Checked = True Then
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(ws.UsedRange, 0)
                SetAsterisks(ws.UsedRange, 模式, 起始, 结束)
            End If

            If FwOption3.Checked = True Then
                ' One workbook backup covers every sheet the loop below changes.
                ExcelTools.ExcelHelper.UndoRecord.BackupWorkbook(ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook, 1)
                Dim jk As Integer
                jk = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.Worksheets.Count
                For x As Integer = 1 To jk
                    ws = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.Worksheets(x)
                    If ws.ProtectContents = False Then
                        SetAsterisks(ws.UsedRange, 模式, 起始, 结束)
                    End If
                Next
            End If

            ' Recorded after all chosen scopes have run, so a single undo entry covers the whole
            ' masking.
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation("打印")
            If Me.chk_PLnotClosing.Checked = False Then
                Me.Close()
            Else
                Me.Activate()
            End If
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' Positions are reset from the parameters for each cell because the clamping below changes
    ''' them per cell.
    ''' </summary>
    Private Sub SetAsterisks(ByRef rng As Excel.Range, ByVal 模式 As Integer, ByVal 起始位 As Integer, ByVal 结束位 As Integer)
        Dim 前段 As String, 后段 As String, 区域 As Excel.Range, 单元格 As Excel.Range
        Dim 开始 As Integer, 结束 As Integer
        Try
            Dim s As String = ""
            前段 = ""
            后段 = ""
            区域 = ExcelTools.ExcelHelper.TrimRange(rng, 3)
            If 区域 Is Nothing Then Exit Sub
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            For Each 单元格 In 区域
                开始 = 起始位
                结束 = 结束位
                前段 = ""
                后段 = ""
                s = CStr(单元格.Value)

                ' Mode 1 masks the first 开始 characters, clamped to the text length: "123456" with
                ' 开始 = 2 gives "**3456", and 开始 = 9 masks all six.
                If 模式 = 1 Then
                    If 开始 > Len(s) Then
                        开始 = Len(s)
                    End If
                    单元格.Value = StrDup(开始, "*") & Strings.Right(s, Len(s) - 开始)
                End If

                ' Mode 2 masks the last 开始 characters the same way: "123456" with 2 gives
                ' "1234**".
                If 模式 = 2 Then
                    If 开始 > Len(s) Then
                        开始 = Len(s)
                    End If
                    单元格.Value = Strings.Left(s, Len(s) - 开始) & StrDup(开始, "*")
                End If

                ' Mode 3 masks 1-based positions 开始 through 结束 inclusive, with 结束 clamped to the
                ' length; text shorter than 开始 is left as it is. "123456" with 2 and 4 gives "1" &
                ' "***" & "56".
                If 模式 = 3 Then
                    If 开始 <= Len(s) Then
                        If 结束 > Len(s) Then
                            结束 = Len(s)
                        End If
                        前段 = Strings.Left(s, 开始 - 1)
                        If Len(s) > 结束 Then
                            后段 = Strings.Right(s, Len(s) - 结束)
                        End If
                        单元格.Value = 前段 & StrDup(结束 - 开始 + 1, "*") & 后段
                    End If
                End If
            Next
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
