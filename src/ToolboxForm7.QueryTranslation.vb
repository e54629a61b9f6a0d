' Fetches a translation by sending an HTTP GET whose URL carries the language codes and the
' escaped text, then cutting the answer out of the returned page between two marker strings. A
' second method does the same against another address, with its own headers and markers. Both
' return an empty string for empty input, a missing marker or any caught exception, and report
' exceptions through MsgErr. The remaining handlers open resource URLs, set up or close the form,
' and keep the two language combo boxes in step while saving each choice.
Imports ExcelTools
Imports System.IO
Imports System.Net

Partial Public Class ToolboxForm7
    Inherits Form

    '翻译
    Private Function QueryTranslation(ByVal fromLanguage As String, ByVal toLanguage As String, ByVal text As String) As String
        ' Stays empty unless both markers are found, so an empty return can mean no input, no
        ' match or a caught failure.
        Dim translated As String = ""
        Try
            If text = "" Then Return "" '翻译内容为空则返回
            ' The pair is the two codes joined by a separator, with one substring replaced before
            ' upper-casing and another after it, so the second replacement is matched against
            ' upper-case text.
            Dim languagePair As String = fromLanguage & ResourceLoader.StringResources.GetString(5222) & toLanguage
            languagePair = languagePair.Replace(ResourceLoader.StringResources.GetString(204), CStr(GetResourceString(5228)))
            languagePair = languagePair.ToUpper()
            languagePair = languagePair.Replace(ResourceLoader.StringResources.GetString(5236), CStr(GetResourceString(5242)))
            '网址
            Dim request As HttpWebRequest = DirectCast(WebRequest.Create(CStr(GetResourceString(5248)) & languagePair & CStr(GetResourceString(5358)) & Uri.EscapeDataString(text)), HttpWebRequest)
            request.Referer = CStr(GetResourceString(5368))
            request.UserAgent = ResourceLoader.StringResources.GetString(3684)
            request.Method = CStr(GetResourceString(3674))
            ' GetResponse throws on connection failures and on non-success status codes, which
            ' sends control to the Catch below.
            Using response As HttpWebResponse = DirectCast(request.GetResponse(), HttpWebResponse)
                Using reader As New StreamReader(response.GetResponseStream())
                    '网页源码
                    Dim html As String = reader.ReadToEnd()
                    Dim startMarker As String = ResourceLoader.StringResources.GetString(5418)
                    Dim endMarker As String = CStr(GetResourceString(5438))
                    ' Besides being non-empty, the page must contain a further resource string,
                    ' otherwise no extraction is tried.
                    If html <> "" AndAlso html.Contains(CStr(GetResourceString(5452))) Then
                        '获取起始位置
                        Dim position As Integer = InStr(html, startMarker)
                        If position > 0 Then
                            ' InStr is 1-based, so this keeps everything after the start marker;
                            ' with html "abc<S>xyz<E>" and start marker "<S>", position is 4 and
                            ' Right keeps 12 - 4 - 3 + 1 = 6 characters, "xyz<E>".
                            html = Strings.Right(html, Len(html) - position - Len(startMarker) + 1)
                            If html <> "" Then
                                '获取终止位置
                                position = InStr(html, endMarker)
                                ' Continuing the example, the end marker is at 4 and Left keeps
                                ' the 3 characters before it, "xyz".
                                If position > 0 Then
                                    '结果
                                    translated = Strings.Left(html, position - 1)
                                End If
                            End If
                        End If
                    End If
                End Using
            End Using
        Catch ex As Exception
            ' Any network or parsing failure is caught here, and the caller gets the empty
            ' string set at the start, which it does not write over the cell.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
        Return translated
    End Function

    '备用翻译
    Private Function QueryTranslationFallback(ByVal fromLanguage As String, ByVal toLanguage As String, ByVal text As String) As String
        ' Unlike the primary method, the language codes go into the URL unchanged and the page is
        ' not checked for a required substring before the cut.
        Dim translated As String = ""
        Try
            If text = "" Then Return "" '翻译内容为空则返回
            '网址
            Dim request As HttpWebRequest = DirectCast(WebRequest.Create(ResourceLoader.StringResources.GetString(5484) & fromLanguage & ResourceLoader.StringResources.GetString(5554) & toLanguage & CStr(GetResourceString(5580)) & Uri.EscapeDataString(text)), HttpWebRequest)
            request.Referer = CStr(GetResourceString(5624))
            request.UserAgent = ResourceLoader.StringResources.GetString(3684)
            request.Accept = CStr(GetResourceString(5682))
            request.ContentType = CStr(GetResourceString(5734))
            request.Method = ResourceLoader.StringResources.GetString(3674)
            Using response As HttpWebResponse = DirectCast(request.GetResponse(), HttpWebResponse)
                Using reader As New StreamReader(response.GetResponseStream())
                    '网页源码
                    Dim html As String = reader.ReadToEnd()
                    Dim startMarker As String = ResourceLoader.StringResources.GetString(6008)
                    If html <> "" Then
                        '获取起始位置
                        Dim position As Integer = InStr(html, startMarker)
                        If position > 0 Then
                            html = Strings.Right(html, Len(html) - position - Len(startMarker) + 1)
                            '结果
                            translated = Strings.Left(html, InStr(html, ResourceLoader.StringResources.GetString(6072)) - 1)
                        End If
                    End If
                End Using
            End Using
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
        Return translated
    End Function

    ''' <summary>
    ''' Each link handler passes a resource URL to Process.Start so the shell opens it, and reports
    ''' any failure through MsgErr.
    ''' </summary>
    Private Sub OnHelpLinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        '超链接
        Try
            Process.Start(CStr(GetResourceString(4194)))
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub OnYouDaoLinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        '超链接
        Try
            Process.Start(ResourceLoader.StringResources.GetString(6088))
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub OnServiceLinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        '超链接
        Try
            ' Opens the same address that the fallback request sends as its Referer.
            Process.Start(CStr(GetResourceString(5624)))
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub OnAboutLinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        '超链接
        Try
            Process.Start(ResourceLoader.StringResources.GetString(6138))
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs)
        '窗体加载
        ExcelTools.ExcelHelper.SetupForm(Me)
    End Sub

    Private Sub OnCloseClicked(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    '下拉框更改
    Private Sub OnTranslateClicked(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' While _pendingFlag is true, neither the other combo box nor the saved setting is
            ' touched.
            If CBool(_pendingFlag) Then Exit Sub
            ' With the YouDao option checked, a source other than the resource 2288 string forces
            ' the target to that string, so at most one box differs from it.
            If RadioYouDao.Checked Then
                If ComboBox1.Text <> ResourceLoader.StringResources.GetString(2288) Then
                    If ComboBox2.Text <> CStr(GetResourceString(2288)) Then
                        ComboBox2.Text = ResourceLoader.StringResources.GetString(2288)
                    End If
                End If
            End If
            ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(3174), ComboBox1.Text)
        Catch ex As Exception
            ' Errors here are not shown to the user; only RestoreExcelState is called.
            ExcelTools.ExcelHelper.RestoreExcelState()
        End Try
    End Sub

    '下拉框更改
    Private Sub OnTargetLanguageChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If CBool(_pendingFlag) Then Exit Sub
            ' Mirrors the source handler: a target other than the resource 2288 string forces the
            ' source to it, and the target is then saved under its own key.
            If RadioYouDao.Checked Then
                If ComboBox2.Text <> CStr(GetResourceString(2288)) Then
                    If ComboBox1.Text <> CStr(GetResourceString(2288)) Then
                        ComboBox1.Text = CStr(GetResourceString(2288))
                    End If
                End If
            End If
            ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(3212), ComboBox2.Text)
        Catch ex As Exception
            ExcelTools.ExcelHelper.RestoreExcelState()
        End Try
    End Sub
End Class
