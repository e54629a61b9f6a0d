' Converts between .NET Image objects and OLE IPictureDisp pictures through protected AxHost
' helpers, exposed as shared functions.
Imports EXCEL必备工具箱
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.PictureConversion
Class PictureAxHost
    Inherits AxHost

    ''' <summary>
    ''' Private constructor prevents instances; the class exists only to reach AxHost's protected
    ''' members.
    ''' </summary>
    Private Sub New()
        MyBase.New(String.Empty)
    End Sub

    Public Shared Function ImageToPictureDisp(ByVal image As Image) As stdole.IPictureDisp
        Return CType(GetIPictureDispFromPicture(image), stdole.IPictureDisp)
    End Function

    Public Shared Function PictureDispToImage(ByVal picture As stdole.IPictureDisp) As Image
        Return GetPictureFromIPicture(picture)
    End Function

End Class
End Namespace
