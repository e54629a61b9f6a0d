' Out of the build: MainForm6's wiring whose 16 targets (WSJT_Load, WSJT_Shown, WSJT_KeyDown, Button1_Click,
' the PictureBox1 mouse and paint handlers, Button3/4/5/6/13/16_Click, HT_Click, YS_Click) stand in no file
' under any name (README names them). The lines go back into Sub New in MainForm6.vb once they compile.
Partial Public Class MainForm6

    Private Sub WireCaptureHandlers()
        AddHandler Me.Load, AddressOf WSJT_Load
        AddHandler Me.Shown, AddressOf WSJT_Shown
        '截屏按键
        AddHandler Me.KeyDown, AddressOf WSJT_KeyDown
        AddHandler Button1.Click, AddressOf Button1_Click
        AddHandler PictureBox1.MouseDown, AddressOf PictureBox1_MouseDown
        AddHandler PictureBox1.MouseMove, AddressOf PictureBox1_MouseMove
        AddHandler PictureBox1.MouseUp, AddressOf PictureBox1_MouseUp
        AddHandler PictureBox1.Paint, AddressOf PictureBox1_Paint
        AddHandler Button3.Click, AddressOf Button3_Click
        AddHandler Button5.Click, AddressOf Button5_Click
        AddHandler Button6.Click, AddressOf Button6_Click
        AddHandler Button8.Click, AddressOf Button1_Click
        AddHandler HT_JX.Click, AddressOf HT_Click
        AddHandler HT_TY.Click, AddressOf HT_Click
        AddHandler HT_ZX.Click, AddressOf HT_Click
        AddHandler HT_SH.Click, AddressOf HT_Click
        AddHandler HT_WB.Click, AddressOf HT_Click
        AddHandler YS.Click, AddressOf YS_Click
        AddHandler Button16.Click, AddressOf Button16_Click
        AddHandler Button4.Click, AddressOf Button4_Click
        AddHandler Button13.Click, AddressOf Button13_Click
        AddHandler HT_JT.Click, AddressOf HT_Click
    End Sub

End Class
