' Keeps the form's controls in step with user choices and outlines the picture box. Switching tabs
' saves the tab index through ExcelHelper.WriteSetting while _initialized is False. It also gives
' FormatComboBox a fourth entry on every tab except the first. SecondOptionCheckBox decides
' whether multiLineCheckBox is enabled. Both PictureBox1 handlers draw a rectangle around
' PictureBox1's bounds onto 对照表, red on mouse down and in the form's fore color on paint, and
' report errors through ExcelHelper.MsgErr.
Partial Public Class ComparisonToolForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    Private Sub ProcessSheetItems(ByVal a As Object, ByVal b As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If Not _initialized Then
            ExcelTools.ExcelHelper.WriteSetting("", CStr(TabControl1.SelectedIndex))
        End If

        If TabControl1.SelectedIndex = 0 Then
            ' The selection is read before the item is removed, and index 3 becomes 0, so a
            ' selected fourth entry falls back to the first (3 → 0, while 1 stays 1).
            Dim index As Integer = FormatComboBox.SelectedIndex
            If index = 3 Then
                index = 0
            End If
            If FormatComboBox.Items.Count = 4 Then
                FormatComboBox.Items.Remove("")
                FormatComboBox.SelectedIndex = index
            End If
        Else
            ' The count check keeps repeated tab switches from adding the entry twice.
            If FormatComboBox.Items.Count = 3 Then
                FormatComboBox.Items.Add("")
            End If
        End If

    End Sub
    Private Sub PictureBoxMouseDown(ByVal a As Object, ByVal b As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        '在画布上画矩形
        Try
            Dim c = 对照表.CreateGraphics()
            Dim rect = Me.PictureBox1.Bounds
            ' Grows the rectangle by 2 pixels on each side, so 100×50 at (10,10) becomes 104×54 at
            ' (8,8), drawing just outside the picture box.
            rect.Inflate(2, 2)
            c.DrawRectangle(Pens.Red, rect)
            c.Dispose()
        Catch xxx As Exception
            ExcelTools.ExcelHelper.MsgErr()

        End Try

    End Sub
    Sub UpdateMultiLineCheckBox(sender As Object,
                   e As EventArgs) Handles SecondOptionCheckBox.CheckedChanged

        If Not SecondOptionCheckBox.Checked Then
            multiLineCheckBox.Enabled = False
            Exit Sub

        End If
        ' multiLineCheckBox is enabled exactly when SecondOptionCheckBox is checked.
        multiLineCheckBox.Enabled = True

    End Sub
    Private Sub PictureBoxPaint(ByVal a As Object, ByVal b As System.EventArgs) Handles PictureBox1.Paint

        Try
            Dim c = 对照表.CreateGraphics()

            Dim rect = Me.PictureBox1.Bounds
            rect.Inflate(2, 2)
            Dim girdpen1 As Pen = New Pen(Me.ForeColor)
            c.DrawRectangle(girdpen1, rect)
            c.Dispose()
            girdpen1.Dispose()
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()


        End Try


    End Sub
End Class
