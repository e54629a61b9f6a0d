' Looks up an organisation's name from a social credit code, either typed into the form or read
' from a column of selected Excel cells. GetORGname is the single entry point for names. It
' normalises the code and gives up unless the string TYDM returns starts with "12". It then tries
' three web sources in turn and keeps the first non-empty answer. Button5_Click walks the selected
' cells and writes either that name or the TYDM result into the next column. Start toggles the
' controls, and the 退出 flag, set when the form closes, stops the loop between cells.
Imports System.Net
Imports System.Text.RegularExpressions
Public Class OrgNameLookupForm
    ''' <summary>
    ''' Set only by FormClosing and polled once per cell by Button5_Click, so closing the form ends
    ''' a long batch at the next cell boundary.
    ''' </summary>
    Dim 退出 As Boolean = False

    ''' <summary>
    ''' Runs once before the class is first used, so GetLocalizedText has a loaded string table even
    ''' when called from shared code.
    ''' </summary>
    Shared Sub New()
        InitializeStrings()
        EmbeddedResources.ResourceLoader.EnsureInitialized()
    End Sub

    Private Sub OrgNameLookupForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
    End Sub

    Private Sub OrgNameLookupForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        退出 = True
    End Sub

    ''' <summary>
    ''' Passing True disables both input groups and shows the progress bar for the length of a
    ''' batch; False restores the idle layout.
    ''' </summary>
    Private Sub Start(Optional Stop状态 As Boolean = False)
        GroupBox1.Enabled = Not Stop状态
        GroupBox2.Enabled = Not Stop状态
        ProgressBar1.Visible = Stop状态
    End Sub

    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    ''' <summary>
    ''' Copies the active cell into the code box, but only while at least one workbook is open; any
    ''' COM failure is reported through MsgErr.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count <> 0 Then
                Text1.Text = CStr(ExcelTools.ExcelHelper.ExcelApp.ActiveCell.Value)
            End If
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Try
            Dim 代码 As String = Text1.Text
            ' The result boxes are cleared before validation, so an empty code or a failed lookup
            ' never leaves an earlier answer on screen.
            Text2.Text = ""
            Text3.Text = ""
            If 代码 = "" Then
                MsgBox("请双击某个包含社会信用代码的单元格！", MsgBoxStyle.Information, "REM EXCEL必备工具箱")
                Exit Sub
            End If
            Text2.Text = TYDM(代码)
            Text3.Text = GetORGname(代码)
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' Returns an empty string for any code whose TYDM result does not start with "12", and also
    ''' when every source fails, because the outer Catch swallows errors.
    ''' </summary>
    Public Function GetORGname(信用代码 As String) As String
        Dim ORGname As String = ""
        Dim code As String = 信用代码
        ' Normalising first (trim, remove text 10226, upper-case) means TYDM and all three sources
        ' see the same code.
        code = Trim(code)
        code = Replace(code, GetLocalizedText(10226), "")
        code = UCase(code)
        Dim 网页 As String

        Try
            If Strings.Left(TYDM(code), 2) <> "12" Then
                Return ORGname
            End If

            '事业单位
            网页 = ExcelTools.ExcelHelper.DownloadText("http://www.12371.cn/special/zzjg/searchjg.jsp?srh_jgbm=" & code)
            If 网页 <> "" Then
                Try
                    ' Takes a 39-character window that starts 50 characters before the first
                    ' marker, then reads the name from 5 characters after the second marker inside
                    ' it. Example: first marker at 200 gives window 150–188; second marker at
                    ' window offset 10 gives the text from offset 15 to the window end, at most 25
                    ' characters.
                    If InStr(Mid(网页, InStr(1, 网页, GetLocalizedText(25054)) - 50, 39), GetLocalizedText(25072)) > 0 Then
                        ORGname = Mid(Mid(网页, InStr(1, 网页, GetLocalizedText(25054)) - 50, 39), InStr(Mid(网页, InStr(1, 网页, GetLocalizedText(25054)) - 50, 39), GetLocalizedText(25072)) + 5, 99)
                    End If
                    ' Text 25084 is stripped from whatever was extracted. If the first marker is
                    ' absent, InStr returns 0, Mid gets a start of -50 and raises, and the inner
                    ' Catch leaves the name empty so the fallbacks still run.
                    Dim 多余字符 As String = GetLocalizedText(25084)
                    If ORGname.Contains(多余字符) Then
                        ORGname = Replace(ORGname, 多余字符, "")
                    End If
                Catch ex2 As Exception
                End Try
            End If

            ' The fallbacks run only while the name is still empty, so their order decides which
            ' source wins when several answer.
            If ORGname = "" Then ORGname = Get机构名称From企查查(code)

            If ORGname = "" Then ORGname = Get机构名称From信用中国(code)
        Catch ex As Exception
        End Try

        Return ORGname
    End Function


    Public Function Get机构名称From信用中国(JGDM As String) As String
        Get机构名称From信用中国 = ""
        Dim responseReader As HttpWebResponse = Nothing
        Try
            ' An empty code returns at once without any network request.
            If Len(JGDM) < 1 Then Return ""

            Dim html As String
            ' The elapsed milliseconds since 1970-01-01 08:00 local time are appended as the "_"
            ' query value, which differs on each call.
            Dim 起始时间 As DateTime = New DateTime(1970, 1, 1, 8, 0, 0)
            Dim timeStamp As TimeSpan = DateTime.Now - 起始时间

            Dim httpReq As HttpWebRequest = CType(WebRequest.Create("http://www.creditchina.gov.cn/api/credit_info_search?tyshxydm=" & JGDM & "&entityType=&areaCode=&_=" & timeStamp.TotalMilliseconds), HttpWebRequest)

            httpReq.Headers.Add(GetLocalizedText(25416), GetLocalizedText(25438))
            httpReq.Headers.Add(GetLocalizedText(25570), GetLocalizedText(25606))
            httpReq.Headers.Add(GetLocalizedText(27098), GetLocalizedText(27114))
            httpReq.Headers.Add(GetLocalizedText(25614), GetLocalizedText(25648))
            httpReq.Headers.Add(GetLocalizedText(25686), GetLocalizedText(25720))
            httpReq.Headers.Add(GetLocalizedText(25752), GetLocalizedText(25782))

            httpReq.UserAgent = GetLocalizedText(3906)

            httpReq.Accept = GetLocalizedText(25802)

            httpReq.Referer = GetLocalizedText(27178)

            '#0000 发送请求并得到返回值  
            responseReader = CType(httpReq.GetResponse(), HttpWebResponse)

            html = ""

            ' The body is decoded according to Content-Encoding: gzip or deflate through the
            ' matching decompression stream, otherwise read directly. All three paths read it as
            ' UTF-8.
            If responseReader.ContentEncoding.ToLower().Contains("gzip") Then
                Dim reader As System.IO.StreamReader

                Dim zip As System.IO.Compression.GZipStream

                zip = New System.IO.Compression.GZipStream(responseReader.GetResponseStream(), System.IO.Compression.CompressionMode.Decompress)

                reader = New System.IO.StreamReader(zip, System.Text.Encoding.UTF8)

                html = reader.ReadToEnd()

                reader.Close()

                zip.Close()

            ElseIf responseReader.ContentEncoding.ToLower().Contains("deflate") Then

                Dim reader As System.IO.StreamReader

                Dim zip As System.IO.Compression.DeflateStream

                zip = New System.IO.Compression.DeflateStream(responseReader.GetResponseStream(), System.IO.Compression.CompressionMode.Decompress)

                reader = New System.IO.StreamReader(zip, System.Text.Encoding.UTF8)

                html = reader.ReadToEnd()

                reader.Close()

                zip.Close()

            Else

                Dim reader As System.IO.StreamReader

                reader = New System.IO.StreamReader(responseReader.GetResponseStream(), System.Text.Encoding.UTF8)

                html = reader.ReadToEnd()

                reader.Close()

            End If

            responseReader.Close()

            ' Groups(0) is the whole regex match, so the result is the first matching text, or an
            ' empty string when pattern 27244 does not match.
            Get机构名称From信用中国 = New Regex(GetLocalizedText(27244)).Match(html).Groups(0).Value

        Catch ex As Exception
            ' Any failure closes the response if one was obtained and falls through to return the
            ' empty default set at the top.
            If responseReader IsNot Nothing Then responseReader.Close()
        End Try
        Return Get机构名称From信用中国
    End Function


    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim xlWMs As Microsoft.Office.Interop.Excel.Application
        ' 需要检查的表格 设为单元格
        Dim ActiveRange As Microsoft.Office.Interop.Excel.Range
        Dim checkval As Boolean
        Dim currenValue As Object
        Dim 校验结果 As String
        Dim 写入值 As String
        Dim Col As Microsoft.Office.Interop.Excel.Range
        Dim ORGName As String

        Try
            ' Conversion mode is available only when the add-in is registered.
            If RadioButton2.Checked Then
                ' Name-lookup mode (RadioButton2) is refused when RegistrationCode is empty; plain
                ' validation mode has no such check.
                If ExcelTools.ExcelHelper.RegistrationCode = "" Then
                    MsgBox(GetLocalizedText(25112), MsgBoxStyle.Information, "REM EXCEL必备工具箱")
                    Exit Sub
                End If
            End If

            xlWMs = ExcelTools.ExcelHelper.ExcelApp

            If xlWMs.Workbooks.Count = 0 Then Exit Sub

            ' Continues only when the selection's TypeName equals text 3388; any other kind of
            ' selection is rejected with a message.
            If TypeName(xlWMs.Selection) <> GetLocalizedText(3388) Then
                MsgBox(GetLocalizedText(25160), MsgBoxStyle.Information, "REM EXCEL必备工具箱")
                Exit Sub
            End If

            If CType(xlWMs.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet).ProtectContents Then
                Me.Close()
                MsgBox("对不起，保护状态下无法校验！", MsgBoxStyle.Information, "REM EXCEL必备工具箱")
                Exit Sub
            End If

            ActiveRange = CType(xlWMs.Selection, Microsoft.Office.Interop.Excel.Range)

            ' A multi-column selection is narrowed to its first column. The message is
            ' informational only, and processing continues on that column.
            If ActiveRange.Columns.Count > 1 Then
                ActiveRange = CType(ActiveRange.Columns(1), Microsoft.Office.Interop.Excel.Range)
                MsgBox("非有效范围！", MsgBoxStyle.Information, "REM EXCEL必备工具箱")
            End If

            ActiveRange = ExcelTools.ExcelHelper.TrimRange(ActiveRange, 7)

            ' If TrimRange yields Nothing there is nothing to process, so the form closes and a
            ' message is shown.
            If ActiveRange Is Nothing Then
                Me.Close()
                MsgBox(GetLocalizedText(25272), MsgBoxStyle.Information, "REM EXCEL必备工具箱")
                Exit Sub
            End If

            Dim 列号 As Integer = ActiveRange.Column

            checkval = Me.RadioButton2.Checked
            ORGName = ""
            currenValue = Nothing
            校验结果 = ""

            xlWMs.ScreenUpdating = False
            Start(True)

            Me.ProgressBar1.Value = 0
            Me.ProgressBar1.Maximum = ActiveRange.Cells.Count

            ' The range is backed up before any cell is written, so the later RecordOperation can
            ' pair the backup with this batch.
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(ActiveRange, 0)

            写入值 = ""

            For Each Col In ActiveRange
                Me.ProgressBar1.Value += 1
                ' DoEvents lets the progress bar repaint and lets a close request run FormClosing,
                ' which sets 退出 before the check below.
                Application.DoEvents()

                If 退出 Then
                    ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                    Exit Sub
                End If

                currenValue = CStr(Col.Value)
                ' Blank cells are skipped and their neighbour to the right is left untouched.
                If currenValue = "" Then Continue For

                If checkval Then
                    ORGName = GetORGname(CStr(currenValue))
                End If
                校验结果 = TYDM(CStr(currenValue))

                写入值 = ""
                ' In lookup mode a found name wins. Otherwise a TYDM result starting with "12"
                ' becomes text 25314, and any other result is written as is. Example: lookup mode,
                ' empty name, result "12…" gives text 25314.
                If checkval Then
                    If ORGName <> "" Then
                        写入值 = ORGName
                    ElseIf 校验结果.StartsWith("12") Then
                        写入值 = GetLocalizedText(25314)
                    Else
                        写入值 = 校验结果
                    End If
                Else
                    写入值 = 校验结果
                End If

                ' Output always goes into the cell one column to the right of the source cell,
                ' overwriting whatever is there.
                Col.Offset(0, 1).Value = 写入值
            Next

            xlWMs.ScreenUpdating = True
            Start(False)

            ExcelTools.ExcelHelper.UndoRecord.RecordOperation("验证完毕！")

            Me.Close()
            xlWMs = Nothing

        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' Makes two requests. The first reads a response header named by text 26036 and takes the
    ''' first match of regex 26060 from it. That value is sent as a cookie with a search request for
    ''' the code, and the returned page is then cut down to the name.
    ''' </summary>
    Public Function Get机构名称From企查查(JGDM As String) As String
        Get机构名称From企查查 = ""
        Dim 代码 As String = JGDM
        Dim html As String = ""
        Dim cookie值 As String
        Dim responseReader As HttpWebResponse = Nothing
        Try
            Dim httpReq As HttpWebRequest = CType(WebRequest.Create(GetLocalizedText(25374)), HttpWebRequest)
            httpReq.Headers.Add(GetLocalizedText(25416), GetLocalizedText(25438))
            httpReq.Headers.Add(GetLocalizedText(25570), GetLocalizedText(25606))
            httpReq.Headers.Add(GetLocalizedText(25614), GetLocalizedText(25648))
            httpReq.Headers.Add(GetLocalizedText(25686), GetLocalizedText(25720))
            httpReq.Headers.Add(GetLocalizedText(25752), GetLocalizedText(25782))
            httpReq.UserAgent = GetLocalizedText(3906)
            httpReq.Accept = GetLocalizedText(25802)

            responseReader = CType(httpReq.GetResponse(), HttpWebResponse)
            ' The header lookup returns Nothing when the header is absent; the regex call then
            ' raises and the method returns an empty string.
            Dim setCookie As String = responseReader.Headers(GetLocalizedText(26036))
            cookie值 = New Regex(GetLocalizedText(26060)).Match(setCookie).Groups(0).Value
            responseReader.Close()

            Dim searchReq As HttpWebRequest = CType(WebRequest.Create(GetLocalizedText(26104) & 代码), HttpWebRequest)
            searchReq.Headers.Add(GetLocalizedText(25416), GetLocalizedText(25438))
            searchReq.Headers.Add(GetLocalizedText(25570), GetLocalizedText(25606))
            searchReq.Headers.Add(GetLocalizedText(25614), GetLocalizedText(25648))
            searchReq.Headers.Add(GetLocalizedText(25686), GetLocalizedText(25720))
            searchReq.Headers.Add(GetLocalizedText(25752), GetLocalizedText(25782))
            searchReq.UserAgent = GetLocalizedText(3906)
            searchReq.Accept = GetLocalizedText(25802)
            searchReq.Headers.Add(GetLocalizedText(26178), GetLocalizedText(26200))
            searchReq.Headers.Add(GetLocalizedText(26226), GetLocalizedText(26242))
            searchReq.Headers.Add(GetLocalizedText(26256), GetLocalizedText(26268) & 代码)
            searchReq.Headers.Add(GetLocalizedText(26304), GetLocalizedText(11056))
            searchReq.Headers.Add(GetLocalizedText(26358), GetLocalizedText(26390))
            searchReq.Headers.Add(GetLocalizedText(26402), GetLocalizedText(26434))
            searchReq.Headers.Add(GetLocalizedText(26454), GetLocalizedText(26486))
            searchReq.Headers.Add(GetLocalizedText(26494), GetLocalizedText(26526))

            Dim cookies As New CookieCollection()
            cookies.Add(New Cookie(GetLocalizedText(26546), cookie值, GetLocalizedText(4082), GetLocalizedText(26562)))
            searchReq.CookieContainer = New CookieContainer()
            searchReq.CookieContainer.Add(cookies)

            '#0000 发送请求并得到返回值  
            responseReader = CType(searchReq.GetResponse(), HttpWebResponse)

            If responseReader.ContentEncoding.ToLower().Contains("gzip") Then
                Dim reader As System.IO.StreamReader
                Dim zip As System.IO.Compression.GZipStream
                zip = New System.IO.Compression.GZipStream(responseReader.GetResponseStream(), System.IO.Compression.CompressionMode.Decompress)
                reader = New System.IO.StreamReader(zip, System.Text.Encoding.UTF8)
                html = reader.ReadToEnd()
                reader.Close()
                zip.Close()

            ElseIf responseReader.ContentEncoding.ToLower().Contains("deflate") Then

                Dim reader As System.IO.StreamReader
                Dim zip As System.IO.Compression.DeflateStream
                zip = New System.IO.Compression.DeflateStream(responseReader.GetResponseStream(), System.IO.Compression.CompressionMode.Decompress)
                reader = New System.IO.StreamReader(zip, System.Text.Encoding.UTF8)
                html = reader.ReadToEnd()
                reader.Close()
                zip.Close()

            Else

                Dim reader As System.IO.StreamReader
                reader = New System.IO.StreamReader(responseReader.GetResponseStream(), System.Text.Encoding.UTF8)
                html = reader.ReadToEnd()
                reader.Close()

            End If

            responseReader.Close()

            ' Right(html, Len - p + 1) keeps the text from marker position p onward. Example:
            ' "xxABCyy" with marker "A" at 3 gives Right(…, 5) = "ABCyy". A missing marker gives p
            ' = 0, which keeps the whole text.
            html = Strings.Right(html, Len(html) - InStr(html, GetLocalizedText(26610)) + 1)
            ' Keeps only the text before marker 26658. If that marker is missing, Left receives -1
            ' and raises, and the Catch below makes the method return an empty string.
            html = Strings.Left(html, InStr(html, GetLocalizedText(26658)) - 1)
            html = Strings.Right(html, Len(html) - InStr(html, GetLocalizedText(26684)) + 1)
            ' Without the +1 the cut drops the character at the marker's start as well, so the
            ' kept text begins just after that character.
            html = Strings.Right(html, Len(html) - InStr(html, GetLocalizedText(21734)))
            Return html

        Catch ex As Exception
            If responseReader IsNot Nothing Then responseReader.Close()
        End Try
        Return Get机构名称From企查查
    End Function

    ''' <summary>
    ''' Every localized UI string, URL, header and regex pattern in this class is fetched by numeric
    ''' id through this method.
    ''' </summary>
    Friend Shared Function GetLocalizedText(ByVal id As Integer) As String
        Return ResourceStrings.StringTable.GetString(id)
    End Function

    Friend Shared Sub InitializeStrings()
        ResourceStrings.StringTable.Initialize()
    End Sub

End Class
