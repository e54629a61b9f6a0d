' Gives the form's menu items, checkbox, link label and picture box their event handlers. Menu
' items reset text boxes, or copy text to the clipboard and then show a message box. ExtraCheckBox
' decides whether CzmlCheckBox is enabled. PictureBox1 gets a red frame drawn on GroupBox5 while
' the mouse moves over it, and the frame is painted over when the mouse leaves.
Imports ExcelTools

Partial Class ExcelToolboxForm14
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ToolStripMenuItem3 clears YMmiddle, while items 4 to 7 each clear YJmiddle.
    ''' </summary>
    Private Sub OnMiddleTextLoad(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        YMmiddle.Text = ""
    End Sub

    Private Sub OnMiddleTextHelp(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        YJmiddle.Text = ""
    End Sub

    Private Sub OnRightTextLoad(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        YJmiddle.Text = ""
    End Sub

    Private Sub OnRightTextHelp(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        YJmiddle.Text = ""
    End Sub

    Private Sub OnMiddleTextInsert(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        YJmiddle.Text = ""
    End Sub

    ''' <summary>
    ''' CzmlCheckBox stays usable only while ExtraCheckBox is checked, and its own checked state is
    ''' kept.
    ''' </summary>
    Private Sub OnClearCheckChanged(sender As Object, e As EventArgs) Handles ExtraCheckBox.CheckedChanged
        If ExtraCheckBox.Checked Then
            CzmlCheckBox.Enabled = True
        Else
            CzmlCheckBox.Enabled = False
        End If
    End Sub

    Private Sub OnApplyClick(sender As Object, e As EventArgs) Handles 带换行符的示例ToolStripMenuItem.Click
        Clipboard.SetText("")
        MsgBox("", MsgBoxStyle.Information, "")
    End Sub

    Private Sub OnPreviewClick(sender As Object, e As EventArgs) Handles 页眉页脚中使用图片示例ToolStripMenuItem.Click
        Clipboard.SetText("")
        MsgBox("", MsgBoxStyle.Information, "")
    End Sub

    Private Sub OnHelpLinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        MsgBox("", MsgBoxStyle.OkOnly, Nothing)
    End Sub

    ''' <summary>
    ''' Paints over the red frame from OnGroupBoxMouseMove by drawing the same rectangle in the
    ''' form's BackColor.
    ''' </summary>
    Private Sub OnPaintBorders(sender As Object, e As EventArgs) Handles PictureBox1.MouseLeave
        Try
            Dim gr As Graphics = GroupBox5.CreateGraphics()
            Dim rect As Rectangle = PictureBox1.Bounds
            ' Inflate grows the box by 2 pixels per side, so bounds at (10,10) sized 50x40 become
            ' (8,8) sized 54x44, placing the frame just outside the picture.
            rect.Inflate(2, 2)
            Dim borderPen As New Pen(Me.BackColor)
            gr.DrawRectangle(borderPen, rect)
            gr.Dispose()
            ' This pen was created here and must be disposed, unlike the shared Pens.Red used
            ' below.
            borderPen.Dispose()
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every mouse move, and drawing done through CreateGraphics is lost whenever GroupBox5
    ''' repaints.
    ''' </summary>
    Private Sub OnGroupBoxMouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        Try
            Dim gr As Graphics = GroupBox5.CreateGraphics()
            Dim rect As Rectangle = PictureBox1.Bounds
            rect.Inflate(2, 2)
            gr.DrawRectangle(Pens.Red, rect)
            gr.Dispose()
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
