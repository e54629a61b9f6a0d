' Form-side helpers and event handlers for the QR/barcode window: the drawing helpers build a
' rounded-corner outline and a square resized copy of an image, and the remaining handlers persist
' control values through ExcelTools.ExcelHelper.WriteSetting, switch picture box sizing, clear the
' preview or close the form. The value-change handlers write only while _isInitialized is False,
' so every change that passes that gate reaches WriteSetting. The two picture-mode handlers
' persist the checkbox state before applying the matching SizeMode.
Imports System.Drawing.Drawing2D

Partial Class QrBarcodeForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gates the combo, text and radio handlers: they write settings only while this is False.
    ''' </summary>
    Private _isInitialized As Boolean
    Friend Shared DefaultInstance As QrBarcodeForm

    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label

    ''' <summary>
    ''' Traces the outline clockwise from the top-left corner. Each corner is a 90° arc in a box of
    ''' side 2*radius, and GraphicsPath joins consecutive segments. For rect (0,0,100,50) and radius
    ''' 10, the arc boxes sit at (0,0), (80,0), (80,30) and (0,30), each 20×20.
    ''' </summary>
    Private Function CreateRoundedRectanglePath(ByVal rect As Rectangle, ByVal radius As Integer) As GraphicsPath
        Dim path As New GraphicsPath()
        path.AddArc(rect.X, rect.Y, radius * 2, radius * 2, 180.0F, 90.0F)
        path.AddLine(rect.X + radius, rect.Y, rect.Right - radius * 2, rect.Y)
        path.AddArc(rect.X + rect.Width - radius * 2, rect.Y, radius * 2, radius * 2, 270.0F, 90.0F)
        path.AddLine(rect.Right, rect.Y + radius * 2, rect.Right, rect.Y + rect.Height - radius * 2)
        path.AddArc(rect.X + rect.Width - radius * 2, rect.Y + rect.Height - radius * 2, radius * 2, radius * 2, 0.0F, 90.0F)
        path.AddLine(rect.Right - radius * 2, rect.Bottom, rect.X + radius * 2, rect.Bottom)
        path.AddArc(rect.X, rect.Bottom - radius * 2, radius * 2, radius * 2, 90.0F, 90.0F)
        path.AddLine(rect.X, rect.Bottom - radius * 2, rect.X, rect.Y + radius * 2)
        ' Joins the last point back to the start so the figure can be filled as a closed shape.
        path.CloseFigure()
        Return path
    End Function

    ''' <summary>
    ''' Produces a square bitmap whose side is scale × source width, so a non-square source is
    ''' stretched vertically. For example, width 200 at scale 1.5 gives 300×300. CInt rounds half to
    ''' even, so a side of 2.5 becomes 2. A result of 0 fails in the Bitmap constructor. The caller
    ''' owns the returned image.
    ''' </summary>
    Private Function ResizeImage(ByVal source As Image, ByVal scale As Double) As Image
        Dim newSize As Double = scale * source.Width
        Dim result As Image = New Bitmap(CInt(newSize), CInt(newSize))
        Dim g As Graphics = Graphics.FromImage(result)
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.SmoothingMode = SmoothingMode.HighQuality
        ' Fills with white first, so transparent source pixels come out white rather than
        ' transparent.
        g.Clear(Color.White)
        g.DrawImage(source, New Rectangle(0, 0, result.Width, result.Height), New Rectangle(0, 0, source.Width, source.Height), GraphicsUnit.Pixel)
        ' Only the Graphics is released here; the bitmap stays alive for the caller.
        g.Dispose()
        Return result
    End Function

    Private Sub RefreshLayout(ByVal sender As Object, ByVal e As EventArgs)
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub CloseForm(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Empties the preview picture and the search text together.
    ''' </summary>
    Private Sub SavePicture(ByVal sender As Object, ByVal e As EventArgs)
        If PreviewPictureBox.Image IsNot Nothing Then
            PreviewPictureBox.Image = Nothing
        End If
        SearchTextBox.Text = ""
    End Sub

    Private Sub SaveSelectedTabIndex(ByVal sender As Object, ByVal e As EventArgs)
        ' Stores the zero-based tab index as text, so the third tab is saved as "2".
        ExcelTools.ExcelHelper.WriteSetting("", CStr(TabControl1.SelectedIndex))
    End Sub

    ''' <summary>
    ''' Blank or whitespace-only input writes an empty value. Numeric input is written untrimmed, so
    ''' " 12 " is stored with its spaces. Non-numeric input such as "abc" writes nothing, leaving
    ''' the earlier stored value in place.
    ''' </summary>
    Private Sub SaveNumericSetting(ByVal sender As Object, ByVal e As EventArgs)
        If Not _isInitialized Then
            If Trim(TextBox2.Text) = "" Then
                ExcelTools.ExcelHelper.WriteSetting("", "")
            ElseIf IsNumeric(TextBox2.Text) Then
                ExcelTools.ExcelHelper.WriteSetting("", TextBox2.Text)
            End If
        End If
    End Sub

    Private Sub ShowComboBox2Message(ByVal sender As Object, ByVal e As EventArgs)
        If Not _isInitialized Then
            ' Checks RadioButton2 before saving, so the radio selection follows the combo choice.
            ' Setting Checked can raise that radio's own CheckedChanged handlers first.
            RadioButton2.Checked = True
            ExcelTools.ExcelHelper.WriteSetting("", Trim(ComboBox1.Text))
        End If
    End Sub

    Private Sub ValidateCheckBox(ByVal sender As Object, ByVal e As EventArgs)
        If CheckBox2.Checked Then
            ExcelTools.ExcelHelper.WriteSetting("", "")
        Else
            ExcelTools.ExcelHelper.WriteSetting("", "")
        End If
    End Sub

    Private Sub ShowComboMessage(ByVal sender As Object, ByVal e As EventArgs)
        If Not _isInitialized Then
            ExcelTools.ExcelHelper.WriteSetting("", Trim(ComboBox3.Text))
        End If
    End Sub

    Private Sub ShowComboBox2Status(ByVal sender As Object, ByVal e As EventArgs)
        If Not _isInitialized Then
            ExcelTools.ExcelHelper.WriteSetting("", Trim(ComboBox2.Text))
        End If
    End Sub

    ''' <summary>
    ''' Saves the checkbox state, then applies the display mode. StretchImage scales the image to
    ''' fill the box, ignoring its aspect ratio. CenterImage shows it at native size, clipped if it
    ''' is larger than the box.
    ''' </summary>
    Private Sub ApplyPictureBoxMode(ByVal sender As Object, ByVal e As EventArgs)
        If CheckBox1.Checked Then
            ExcelTools.ExcelHelper.WriteSetting("", "")
        Else
            ExcelTools.ExcelHelper.WriteSetting("", "")
        End If
        If CheckBox1.Checked Then
            PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        Else
            PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as ApplyPictureBoxMode, but for the txm checkbox and picture box.
    ''' </summary>
    Private Sub ApplyTxmPictureMode(ByVal sender As Object, ByVal e As EventArgs)
        If txmCheckBox1.Checked Then
            ExcelTools.ExcelHelper.WriteSetting("", "")
        Else
            ExcelTools.ExcelHelper.WriteSetting("", "")
        End If
        If txmCheckBox1.Checked Then
            txmPictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        Else
            txmPictureBox1.SizeMode = PictureBoxSizeMode.CenterImage
        End If
    End Sub

    Private Sub ShowSctMessage(ByVal sender As Object, ByVal e As EventArgs)
        If Not _isInitialized Then
            ExcelTools.ExcelHelper.WriteSetting("", Trim(txmComboBox2.Text))
        End If
    End Sub

    Private Sub ApplyTxmComboBox1(ByVal sender As Object, ByVal e As EventArgs)
        If Not _isInitialized Then
            ' Selects txmRadioButton2 before saving the trimmed txmComboBox1 text, mirroring the
            ' ComboBox1 handler.
            txmRadioButton2.Checked = True
            ExcelTools.ExcelHelper.WriteSetting("", Trim(txmComboBox1.Text))
        End If
    End Sub

    Private Sub ShowGUvMessage(ByVal sender As Object, ByVal e As EventArgs)
        If Not _isInitialized Then
            ExcelTools.ExcelHelper.WriteSetting("", Trim(txmComboBox3.Text))
        End If
    End Sub

    Private Sub NoOpHandlerA(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub NoOpHandlerB(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub CloseFormOnClick(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    Private Sub RefreshLayoutOnClick(ByVal sender As Object, ByVal e As EventArgs)
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub CloseFormFromButton(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hands the form to ExcelHelper.ShowAbout, the same way the help handlers pass it to ShowHelp.
    ''' </summary>
    Private Sub ShowAboutDialog(ByVal sender As Object, ByVal e As EventArgs)
        ExcelTools.ExcelHelper.ShowAbout(Me)
    End Sub
End Class
