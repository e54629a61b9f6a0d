' Part of the stand-in for Excel (see README): the Shape member the 导出图片 window calls.
Namespace Microsoft.Office.Interop.Excel

    Partial Public Class Shape
        ''' <summary>Puts a picture shape's image on the clipboard.</summary>
        Public Sub CopyPicture(Optional Appearance As Object = Nothing, Optional Format As Object = Nothing)
            If PictureFile Is Nothing Then Throw New Global.System.Runtime.InteropServices.COMException("CopyPicture method of Shape class failed")
            Using image = Global.System.Drawing.Image.FromFile(PictureFile)
                Global.System.Windows.Forms.Clipboard.SetImage(New Global.System.Drawing.Bitmap(image))
            End Using
        End Sub
    End Class

End Namespace
