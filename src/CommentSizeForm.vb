' Resizes Excel cell comments in bulk from a dialog. The user sets a width and/or height with
' checkbox and text box pairs and picks a scope: comments on cells touching the selection, all
' comments on the active sheet, or comments on every worksheet. Command1_Click reads the inputs,
' backs up the affected range or workbook through UndoRecord, calls Comments_Size for each
' comment, then records the operation so Button1 can undo it. Instance stores the parent form,
' which the close button later shows or closes.
Imports Excel = Microsoft.Office.Interop.Excel

Public Class CommentSizeForm

    Dim MyFrm As ExcelToolboxForm11

    '在目标程序调用窗口时的返回值
    Public Function Instance(ByRef Frm As ExcelToolboxForm11)
        MyFrm = Frm
        Instance = Nothing
    End Function

    Private Sub CommentSizeForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = ExcelTools.ExcelHelper.GetFormLocation(Me)
    End Sub

    ''' <summary>
    ''' Closes this dialog, then either reshows the parent or closes it, depending on the parent's
    ''' keep-open checkbox.
    ''' </summary>
    Private Sub Command2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command2.Click
        Me.Close()
        If MyFrm.chk_PLnotClosing.Checked Then
            MyFrm.Show()
        Else
            MyFrm.Close()
        End If
    End Sub

    ''' <summary>
    ''' KD and GD of 0 mean "not fixed". With both 0 the shape autosizes to its text. With both
    ''' positive they are applied directly. With one positive, the autosized area is kept roughly
    ''' constant and the other side is derived from it. Always returns True.
    ''' </summary>
    Public Function Comments_Size(ByRef C As Excel.Comment, Optional KD As Integer = 0, Optional GD As Integer = 0) As Boolean

        Dim GD_ As Integer

        With C
            If KD = 0 And GD = 0 Then
                .Shape.TextFrame.AutoSize = True
            End If

            '自动计算“既定宽度、高度”
            If KD > 0 And GD > 0 Then
                .Shape.Width = KD
                .Shape.Height = GD
            End If

            '固定宽度
            If KD > 0 And GD = 0 Then
                .Shape.TextFrame.AutoSize = True
                Dim MJ As Integer
                ' Example: an autosized 100 x 40 shape gives MJ 4000. With KD 200 the height comes
                ' out as 20, which is raised to the floor of 25.
                MJ = .Shape.Width * .Shape.Height
                .Shape.Width = KD
                GD_ = MJ / KD
                If GD_ < 25 Then
                    GD_ = 25
                End If
                .Shape.Height = GD_
            End If

            '固定高度
            If KD = 0 And GD > 0 Then
                .Shape.TextFrame.AutoSize = True
                ' Example: an autosized 100 x 40 shape with GD 50 gives a width of 80. Any derived
                ' width below 12 is raised to 12.
                GD_ = CInt(.Shape.Width * .Shape.Height) / GD
                .Shape.Height = GD
                If GD_ < 12 Then
                    GD_ = 12
                End If
                .Shape.Width = GD_
            End If
        End With

        Comments_Size = True

    End Function

    Private Sub Command1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command1.Click

        Dim KD As Integer
        Dim MyApp As Excel.Application
        Dim MySH As Excel.Worksheet
        Dim MyCT As Excel.Comment
        Dim MyGD As Integer
        Dim MyB As Boolean

        Try
            ' An unchecked box leaves its value at 0, meaning autosize. Val reads only a leading
            ' number, so non-numeric text gives 0, and negative values are clamped to 0 below.
            If Check1.CheckState = CheckState.Checked Then
                KD = Val(Text1.Text)
            End If

            If Check2.CheckState = CheckState.Checked Then
                MyGD = Val(Text2.Text)
            End If

            If KD < 0 Then
                KD = 0
            End If

            If MyGD < 0 Then
                MyGD = 0
            End If

            MyApp = ExcelTools.ExcelHelper.ExcelApp

            '只作用于当前选择区域的批注
            If FirstRadio.Checked Then
                If MyApp.ActiveSheet.ProtectContents Then
                    MsgBox("当前工作表已保护，请先撤消保护", MsgBoxStyle.Information, "提醒")
                    Exit Sub
                End If

                ' A protected sheet exits before this point. Otherwise the whole used range is
                ' backed up so Button1 can restore it.
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(MyApp.ActiveSheet.UsedRange, 0)

                For Each MyCT In MyApp.ActiveSheet.Comments
                    ' Intersect returns Nothing when the comment's cell lies outside the
                    ' selection, so that comment is left unchanged.
                    If Not MyApp.Intersect(MyCT.Parent, MyApp.Selection) Is Nothing Then
                        MyB = Comments_Size(MyCT, KD, MyGD)
                    End If
                Next
            End If

            '只作用于当前表的批注
            If SecondRadio.Checked Then
                If MyApp.ActiveSheet.ProtectContents Then
                    MsgBox("当前工作表已保护，请先撤消保护", MsgBoxStyle.Information, "提醒")
                    Exit Sub
                End If

                ExcelTools.ExcelHelper.UndoRecord.BackupRange(MyApp.ActiveSheet.UsedRange, 0)

                For Each MyCT In MyApp.ActiveSheet.Comments
                    MyB = Comments_Size(MyCT, KD, MyGD)
                Next
            End If

            '作用于所有表的批注
            If ThirdRadio.Checked Then
                ExcelTools.ExcelHelper.UndoRecord.BackupWorkbook(MyApp.ActiveWorkbook, 1)

                For X As Integer = 1 To MyApp.ActiveWorkbook.Worksheets.Count
                    MySH = MyApp.ActiveWorkbook.Worksheets(X)

                    ' A protected sheet is reported and skipped, and the loop carries on with the
                    ' remaining sheets.
                    If MySH.ProtectContents = True Then
                        MsgBox(MySH.Name & "表已保护，请先撤消保护，程序已终止运行", MsgBoxStyle.Information, "提醒")
                    Else
                        For Each MyCT In MySH.Comments
                            MyB = Comments_Size(MyCT, KD, MyGD)
                        Next
                    End If
                Next
            End If

            MyApp = Nothing
            MySH = Nothing

            ExcelTools.ExcelHelper.UndoRecord.RecordOperation("批量调整批注大小")

            ' MyB becomes True only after at least one comment was resized, so no success message
            ' appears when nothing matched.
            If MyB Then
                MsgBox("设置成功", MsgBoxStyle.Information, "提醒")
            End If

            If chk_PLnotClosing.Checked Then
                Me.Activate()
            Else
                Me.Close()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "提醒")
        End Try

    End Sub

    Private Sub Text1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text1.TextChanged
        ' A positive entry ticks the checkbox automatically. Clearing the text does not untick it.
        If Val(Text1.Text) > 0 Then
            Check1.CheckState = CheckState.Checked
        End If

    End Sub

    Private Sub Text2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text2.TextChanged
        If Val(Text2.Text) > 0 Then
            Check2.CheckState = CheckState.Checked
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Restores the most recent backup taken before a resize.
        ExcelTools.ExcelHelper.UndoLastChange(Me)
    End Sub

End Class
