' Image helpers on the QR barcode form: one fits a bitmap into a fixed-size white canvas, and the
' other stamps a logo onto the centre of a QR image. GetThumbnail shrinks the source only when it
' exceeds the target box, keeps its aspect ratio, centres it and then disposes the source.
' MergeQrImg sizes the logo from the QR width, sets it on a white rounded backing square and draws
' that square over a white-backed copy of the QR code.
Imports System.Drawing.Drawing2D

Partial Public Class QrBarcodeForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents txmCheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ShowPreviewCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button

    ''' <summary>
    ''' 改变图片大小
    ''' </summary>
    Public Function GetThumbnail(b As Bitmap, destHeight As Integer, destWidth As Integer) As Bitmap
        Dim img As System.Drawing.Image = b
        Dim width As Integer = 0
        Dim height As Integer = 0
        Dim sw As Integer = 0
        Dim sh As Integer = 0
        Dim bmp As Bitmap = Nothing

        Dim ep As System.Drawing.Imaging.EncoderParameters = Nothing
        Dim qy As Long() = Nothing

        ' Smaller images are not enlarged; they keep their own size and are only centred on the
        ' canvas.
        If (img.Width <= destWidth) AndAlso (img.Height <= destHeight) Then
            width = img.Width
            height = img.Height
        Else
            ' 缩略图尺寸与原图比例

            sw = img.Width
            sh = img.Height

            ' Cross-multiplied aspect test, true when the source is relatively taller than the
            ' box, so height is pinned; for 400x200 into 100x100, 40000 <= 20000 is false, so
            ' width=100, height=200*100/400=50, drawn at y=25.
            If (sw * destHeight) <= (sh * destWidth) Then
                height = destHeight
                width = (sw * height) / sh
            Else
                width = destWidth
                height = (sh * width) / sw
            End If
        End If

        ' The canvas always has the full requested size, and unused margins stay white from the
        ' Clear below.
        bmp = New Bitmap(destWidth, destHeight)

        'GDI画图
        Dim graph As Graphics = Graphics.FromImage(bmp)
        graph.Clear(Color.White)

        graph.CompositingQuality = CompositingQuality.HighQuality

        graph.SmoothingMode = SmoothingMode.HighQuality

        graph.InterpolationMode = InterpolationMode.HighQualityBicubic

        ' 在指定位置并且按指定大小绘制原图片的指定部分
        graph.DrawImage(img, New Rectangle((destWidth - width) / 2, (destHeight - height) / 2, width, height), 0, 0, img.Width, img.Height, GraphicsUnit.Pixel)

        graph.Dispose()

        ' 高品质压缩参数（jpeg）
        ep = New System.Drawing.Imaging.EncoderParameters

        qy = New Long(1) {}

        qy(0) = 100 '设置压缩的比例1-100

        ep.Param(0) = New System.Drawing.Imaging.EncoderParameter(System.Drawing.Imaging.Encoder.Quality, qy) '设置压缩的参数

        ' img is the same object as b, so the caller's bitmap is disposed here and must not be
        ' used afterwards.
        img.Dispose()

        Return (bmp)
    End Function

    ''' <summary>
    ''' 合并图片和二维码
    ''' </summary>
    ''' <param name="qrImg">二维码图片</param>
    ''' <param name="headerImg">要添加到码中的头像或Logo图片</param>
    ''' <returns>合并后的带头像或logo的二维码图片</returns>
    Public Function MergeQrImg(qrImg As Bitmap, headerImg As Bitmap, Optional n As Double = 0.23) As Bitmap

        Dim bWidth As Integer = 10     '头像图片白边大小

        '二维码图片的分辨率
        Dim dpiX As Single = qrImg.HorizontalResolution
        Dim dpiY As Single = qrImg.VerticalResolution

        '头像设置大小
        Dim picWidth As Single = (10 * qrImg.Width - 46 * bWidth) * 0.02173913F

        Dim headImage As Image = ResizeImage(headerImg, picWidth / headerImg.Width)

        ' The backing square is bWidth pixels wider than the logo, which leaves a 5-pixel white
        ' margin on each side once the logo is centred.
        Dim dWidth As Integer = headImage.Width + bWidth  '头像底框总宽度
        Dim QrNewImg As Bitmap = New Bitmap(dWidth, dWidth)  '创建头像底框图片
        QrNewImg.MakeTransparent()

        Dim bgGraphic As Graphics = Graphics.FromImage(QrNewImg)
        bgGraphic.InterpolationMode = InterpolationMode.HighQualityBicubic
        bgGraphic.SmoothingMode = SmoothingMode.HighQuality
        bgGraphic.Clear(Color.White)

        '白色圆角底框
        Dim bgPen As Pen = New Pen(Color.White)
        Dim bgRect As Rectangle = New Rectangle(0, 0, dWidth - 1, dWidth - 1)
        Dim bgPath As GraphicsPath = CreateRoundedRectanglePath(bgRect, 7)
        bgGraphic.DrawPath(bgPen, bgPath)
        bgGraphic.FillPath(Brushes.White, bgPath)
        bgPen.Dispose()
        bgPath.Dispose()

        '圆角头像
        Dim roundImage As Bitmap = New Bitmap(headImage.Width, headImage.Width)
        Dim headGraphic As Graphics = Graphics.FromImage(roundImage)
        headGraphic.InterpolationMode = InterpolationMode.HighQualityBicubic
        headGraphic.SmoothingMode = SmoothingMode.HighQuality
        headGraphic.Clear(Color.White)
        Dim headPen As Pen = New Pen(Color.Gray)
        Dim headRect As Rectangle = New Rectangle(0, 0, headImage.Width - 1, headImage.Width - 1)
        Dim headPath As GraphicsPath = CreateRoundedRectanglePath(headRect, 7)
        headGraphic.DrawPath(headPen, headPath)
        ' The texture brush tiles the resized logo from the origin, so filling the rounded path
        ' paints the logo clipped to that shape.
        Dim headBrush As TextureBrush = New TextureBrush(headImage)
        headGraphic.FillPath(headBrush, headPath)
        headGraphic.Dispose()
        headBrush.Dispose()
        headPen.Dispose()
        headPath.Dispose()

        '头像放到底框中间
        Dim center As New PointF((dWidth - headImage.Width) / 2, (dWidth - headImage.Height) / 2)
        bgGraphic.DrawImage(roundImage, center.X, center.Y, headImage.Width, headImage.Height)
        bgGraphic.Dispose()
        roundImage.Dispose()
        headImage.Dispose()

        Dim newImage As Bitmap = New Bitmap(qrImg.Width, qrImg.Height)
        newImage.MakeTransparent()
        ' Both bitmaps get the QR's resolution so that the DrawImage calls without an explicit
        ' size, which scale by DPI, draw them at their pixel size.
        newImage.SetResolution(dpiX, dpiY)
        QrNewImg.SetResolution(dpiX, dpiY)
        Dim qrGraphic As Graphics = Graphics.FromImage(newImage)
        qrGraphic.Clear(Color.White)
        qrGraphic.DrawImage(qrImg, 0, 0)

        '设置头像放置中间的位置：
        Dim startPoint As New PointF((qrImg.Width - QrNewImg.Width) / 2, (qrImg.Height - QrNewImg.Height) / 2)
        qrGraphic.DrawImage(QrNewImg, startPoint)

        qrGraphic.Dispose()
        QrNewImg.Dispose()
        ' qrImg and headerImg are not disposed here; the caller keeps ownership of them and of the
        ' returned bitmap.
        Return newImage
    End Function

End Class
