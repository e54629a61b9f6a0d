' The screenshot window's missing SetImage, and the click that picks a colour from it.
Partial Class 截图窗体

    ''' <summary>Shows the captured screen, which the window covers, to pick a colour from.</summary>
    Public Sub SetImage(ByVal image As Bitmap)
        bitBackGround = image
        BackgroundImage = image
        BackgroundImageLayout = ImageLayout.None
    End Sub

    ''' <summary>The colour under the click becomes the 字符处理 window's colour (kept for next time); the window closes.</summary>
    Private Sub PickColour(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseClick
        If _frmSJ IsNot Nothing AndAlso bitBackGround IsNot Nothing AndAlso e.X < bitBackGround.Width AndAlso e.Y < bitBackGround.Height Then
            _frmSJ.PictureBox1.BackColor = bitBackGround.GetPixel(e.X, e.Y)
            _frmSJ.lblSL.ForeColor = _frmSJ.PictureBox1.BackColor
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(336714), CStr(_frmSJ.PictureBox1.BackColor.ToArgb()))
        End If
        Close()
    End Sub
End Class
