Partial Public Class MainForm6

    ''' <summary>Keeps a copy of a pasted capture in the window's store (images); PasteImage disposes its own.</summary>
    Private Sub AddForUndo(ByVal bmp As Bitmap)
        images.Add(CType(bmp.Clone(), Bitmap))
    End Sub

End Class
