' Saves the grid's two-column rows as text, either to a fixed GridData.txt under APPDATA or to a
' file the user picks, clears the grid before loading that fixed file back, and draws or erases a
' red outline around the picture box. Both export routines build the same text, one "first|second"
' line per row with CRLF endings. LoadGridData clears the rows first and hands the path to
' LoadGridFile only when the file exists. Errors in every handler go to ExcelHelper.MsgErr.
Imports System.IO
Imports System.Text
Imports ExcelTools

Partial Public Class ExcelToolForm2
    Inherits Form

    Private Sub ShowContextMenuAtControl(sender As Object, e As EventArgs)
        ' Opens the menu just below the sender's bottom-left corner; sender.Height is resolved
        ' late-bound, so the sender must expose a Height member.
        ContextMenuStrip1.Show(CType(sender, Control), New Point(0, CInt(sender.Height)))
    End Sub

    Private Sub OnPicturePaint(sender As Object, e As EventArgs)
        Try
            Dim g As Graphics = Me.CreateGraphics
            Dim rc As Rectangle = Me.RectangleToClient(DUO_PictureBox1.RectangleToScreen(DUO_PictureBox1.ClientRectangle))
            ' The picture box's area in form coordinates; Inflate(2, 2) grows it by 2 px on every
            ' side, so a 100x50 box becomes 104x54 around it. This must match OnPictureMouseDown,
            ' or the erase misses part of the red border.
            rc.Inflate(2, 2)
            ' A pen in the form's own BackColor traced over the red outline's rectangle hides it;
            ' this pen is created here and so disposed, unlike the shared Pens.Red in
            ' OnPictureMouseDown.
            Dim p1 As Pen = New Pen(Me.BackColor)
            g.DrawRectangle(p1, rc)
            g.Dispose()
            p1.Dispose()
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub OnPictureMouseDown(sender As Object, e As MouseEventArgs)
        Try
            Dim g As Graphics = Me.CreateGraphics
            Dim rc As Rectangle = Me.RectangleToClient(DUO_PictureBox1.RectangleToScreen(DUO_PictureBox1.ClientRectangle))
            rc.Inflate(2, 2)
            ' Drawn through CreateGraphics, so the outline is not kept and is not redrawn when the
            ' form repaints.
            g.DrawRectangle(Pens.Red, rc)
            g.Dispose()
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub LoadGridData(sender As Object, e As EventArgs)
        Dim 文件路径 As String
        Try
            DataGridView1.EndEdit()
            ' Rows are cleared even when the file is missing, which leaves an empty grid.
            DataGridView1.Rows.Clear()
            文件路径 = Environ("APPDATA") & "\GridData.txt"
            If File.Exists(文件路径) Then
                LoadGridFile(文件路径)
            End If
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub ExportGridToText(sender As Object, e As EventArgs)
        Try
            Dim 全部文本 As String = ""
            Dim 行文本 As String = ""
            Dim 第一列 As String = ""
            Dim 第二列 As String = ""
            With DataGridView1
                .EndEdit()
                For i As Integer = 0 To .Rows.Count - 1
                    行文本 = ""
                    第一列 = .Rows(i).Cells(0).Value
                    第二列 = .Rows(i).Cells(1).Value
                    If 第一列 <> "" AndAlso 第二列 <> "" Then
                        行文本 = 第一列 & "|" & 第二列 & vbCrLf
                    End If
                    If 行文本 <> "" Then
                        全部文本 &= 行文本
                    End If
                Next
            End With
            ' When no row has both cells filled, no file is written and the user sees a message
            ' instead.
            If 全部文本 <> "" Then
                File.WriteAllText(Environ("APPDATA") & "\GridData.txt", 全部文本, Encoding.GetEncoding("UTF-8"))
            Else
                MsgBox("没有可导出的数据", MsgBoxStyle.Information, "信息")
            End If
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub SaveGridToFile(sender As Object, e As EventArgs)
        Dim 保存对话框 As SaveFileDialog
        Dim 上次路径 As String
        Dim 保存路径 As String
        Try
            Dim 全部文本 As String = ""
            Dim 行文本 As String = ""
            Dim 第一列 As String = ""
            Dim 第二列 As String = ""
            With DataGridView1
                .EndEdit()
                For i As Integer = 0 To .Rows.Count - 1
                    行文本 = ""
                    第一列 = .Rows(i).Cells(0).Value
                    第二列 = .Rows(i).Cells(1).Value
                    If 第一列 <> "" AndAlso 第二列 <> "" Then
                        行文本 = 第一列 & "|" & 第二列 & vbCrLf
                    End If
                    If 行文本 <> "" Then
                        全部文本 &= 行文本
                    End If
                Next
            End With
            If 全部文本 <> "" Then
                保存路径 = ""
                保存对话框 = New SaveFileDialog
                上次路径 = ExcelHelper.ReadSetting("SaveGridPath")
                ' The last saved path becomes the dialog's default only if that file still exists.
                If My.Computer.FileSystem.FileExists(上次路径) Then
                    保存对话框.FileName = 上次路径
                End If
                保存对话框.Filter = "文本文件 (*.txt)|*.txt"
                保存对话框.Title = "保存"
                ' The form stays hidden while the dialog is open and is shown again whether the
                ' user confirms or cancels.
                Me.Hide()
                If 保存对话框.ShowDialog() = DialogResult.OK Then
                    保存路径 = 保存对话框.FileName
                    ' The path is stored before writing, so it is remembered even if the write
                    ' then fails.
                    ExcelHelper.WriteSetting("SaveGridPath", 保存路径)
                    Me.Show()
                    File.WriteAllText(保存路径, 全部文本, Encoding.GetEncoding("UTF-8"))
                Else
                    Me.Show()
                End If
            Else
                MsgBox("没有可保存的数据", MsgBoxStyle.Information, "信息")
            End If
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
