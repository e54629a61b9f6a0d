Imports System.Net

''' <summary>
''' One download of the picture downloader (declared in no file; written from its callers): Down,
''' run on its own thread, saves Url to File, sending the page address (Referer), Cookie and one
''' custom header when they are set; Finished turns True when it ends, and ErrUri holds Url when it
''' failed.
''' </summary>
Public Class MultiThreadDownFile
    Public Url As String = ""
    Public File As String = ""
    Public 图片所在网页的网址 As String = ""
    Public Cookie As String = ""
    Public CustomHeaderName As String = ""
    Public CustomHeaderText As String = ""
    Public ErrUri As String = ""
    Public Finished As Boolean = False

    Public Sub Down()
        Try
            Using client As New WebClient()
                If 图片所在网页的网址 <> "" Then client.Headers(HttpRequestHeader.Referer) = 图片所在网页的网址
                If Cookie <> "" Then client.Headers(HttpRequestHeader.Cookie) = Cookie
                If CustomHeaderName <> "" Then client.Headers(CustomHeaderName) = CustomHeaderText
                client.DownloadFile(Url, File)
            End Using
        Catch ex As Exception
            ErrUri = Url
        Finally
            Finished = True
        End Try
    End Sub
End Class
