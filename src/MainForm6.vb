' The form captures the screen by sending synthetic Print Screen key presses, shows a pasted
' clipboard image in PictureBox1 after passing it to AddForUndo, and saves option controls as
' settings. The Flag field gates every setting handler: while Flag is True, changes to CX, ZT, DX,
' JTMS and WSJT_JTMS_MinExcel write nothing.
Partial Public Class MainForm6
    ''' <summary>
    ''' The arguments are the virtual-key code, scan code, flags and extra info; a flags value of
    ''' &amp;H2 marks a key release, and 0 marks a key press.
    ''' </summary>
    Private Declare Sub keybd_event Lib "user32.dll" (ByVal p0 As Byte, ByVal p1 As Byte, ByVal p2 As UInteger, ByVal p3 As Integer)
    '截屏程序
    Private startPoint As Point
    Private endPoint As Point
    Private isSelectStatus As Boolean = False
    Private bmpRect As Rectangle = Nothing
    Private originalPoint As List(Of Point) = New List(Of System.Drawing.Point)
    '截屏存储
    Private images As List(Of Bitmap) = New List(Of Bitmap)
    ''' <summary>
    ''' Setting handlers only write while this is False.
    ''' </summary>
    Private Flag As Boolean = True
    Private Ext As String = ""

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        ' Its capture wiring (22 AddHandler lines) stays in MainForm6.Out.vb: their 16 targets stand in no file.
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' 粘贴剪贴板中的图片
    ''' </summary>
    Private Sub PasteImage()
        Dim img As Image
        img = Nothing
        If Clipboard.ContainsImage() Then
            img = Clipboard.GetImage()
            AddForUndo(CType(img, Bitmap))
            ' The picture box gets a clone, so disposing img on the next line does not dispose the
            ' image on display.
            PictureBox1.Image = CType(img.Clone(), Image)
            img.Dispose()
            img = Nothing
        Else
            MsgBox("未能抓取到图片，请重新截屏！", MsgBoxStyle.Information, "garmera")
        End If
    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
    End Sub

    ''' <summary>
    ''' 打印屏幕
    ''' </summary>
    Public Sub PrintScreen()
        ' &H2C is the Print Screen virtual key. It is pressed and then released, with DoEvents
        ' after each step so pending messages are processed.
        keybd_event(&H2C, 0, 0, 0)
        Application.DoEvents()
        keybd_event(&H2C, 0, &H2, 0)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' 活动窗口截屏
    ''' </summary>
    Public Sub AltPrintScreen()
        ' &H12 is Alt. It is pressed before Print Screen and released after it, so the capture is
        ' of the active window only.
        keybd_event(&H12, 0, 0, 0)
        keybd_event(&H2C, 0, 0, 0)
        Application.DoEvents()
        Application.DoEvents()
        keybd_event(&H2C, 0, &H2, 0)
        keybd_event(&H12, 0, &H2, 0)
        Application.DoEvents()
        Application.DoEvents()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ExcelToolbox.ToolboxModule.DisposeObject(Me)
    End Sub

    Private Sub CX_TextChanged(sender As Object, e As EventArgs) Handles CX.SelectedIndexChanged, CX.TextChanged
        If Flag = False Then
            ' Val gives 0 for empty or non-numeric text, so "abc" or "" is not saved, while "12"
            ' is saved.
            If Val(CX.Text) <> 0 Then
                ExcelTools.ExcelHelper.WriteSetting("CX", CX.Text)
            End If
        End If
    End Sub
    Private Sub ZX_TextChanged(sender As Object, e As EventArgs) Handles ZT.SelectedIndexChanged
        If Flag = False Then
            ExcelTools.ExcelHelper.WriteSetting("ZT", ZT.Text)
        End If
    End Sub

    Private Sub DX_TextChanged(sender As Object, e As EventArgs) Handles DX.SelectedIndexChanged, DX.TextChanged
        If Flag = False Then
            If Val(DX.Text) <> 0 Then
                ExcelTools.ExcelHelper.WriteSetting("DX", DX.Text)
            End If
        End If
    End Sub

    Private Sub WSJT_JTMS_MinExcel_CheckedChanged(sender As Object, e As EventArgs) Handles WSJT_JTMS_MinExcel.CheckedChanged
        If Flag = True Then
            Return
        End If
        ' Checked stores an empty string; unchecked stores "False".
        If WSJT_JTMS_MinExcel.Checked Then
            ExcelTools.ExcelHelper.WriteSetting("WSJT_JTMS_MinExcel", "")
        Else
            ExcelTools.ExcelHelper.WriteSetting("WSJT_JTMS_MinExcel", "False")
        End If
    End Sub
    ''' <summary>
    ''' 精图模式
    ''' </summary>
    Private Sub JTMS_CheckedChanged(sender As Object, e As EventArgs) Handles JTMS.CheckedChanged
        If Flag = True Then
            Return
        End If
        If JTMS.Checked Then
            ExcelTools.ExcelHelper.WriteSetting("WSJT_JTMS", "")
        Else
            ExcelTools.ExcelHelper.WriteSetting("WSJT_JTMS", "False")
        End If
    End Sub

End Class
