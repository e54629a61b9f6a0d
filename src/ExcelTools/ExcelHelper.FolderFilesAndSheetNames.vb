' Lets the user pick a folder and returns its files, and lists the worksheet names of a workbook
' file. BrowseFolderFiles remembers the last chosen folder through ReadSetting and WriteSetting,
' gathers files by a wildcard, and can narrow them to a set of suffixes taken from resource
' strings. GetWorkbookSheetNames tries three sources in order, each only while the result is still
' Nothing: the zipped XML package, an OleDb schema query, and finally opening the file in the
' shared ExcelApp. Unexpected failures are reported through MsgErr instead of being thrown.
Imports EXCEL必备工具箱
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Text
Imports System.Data.OleDb
Imports Ionic.Zip

Namespace Global.ExcelTools
Partial Module ExcelHelper
    ''定义Excel程序

    '选择文件夹，返回文件夹中的文件
    Public Function BrowseFolderFiles(ByVal notOnlySelectDeepestFolder As Boolean, Optional ByVal fileType As String = "", Optional ByVal tTip As String = "请选择文件夹：") As String()
        ' Stays Nothing when the dialog is cancelled, when the folder yields no files, when no
        ' file passes the filter, or when an exception occurs, so callers must test for Nothing
        ' rather than for an empty array.
        Dim directoryFiled() As String = Nothing
        Try
            '定义文件夹函数
            Dim fbd As New FolderBrowserDialog
            '显示文件夹路径
            Dim selectPath As String
            '筛选后的文件路径
            Dim fileList As List(Of String)
            Dim directories() As String
            Dim pathDetail As String
            Dim i As Integer

            '读取上次选择的文件夹
            selectPath = CStr(ReadSetting(ResourceStrings.StringTable.GetString(19518)))
            ' The remembered folder is applied only when it differs from GetDefaultPath(), so a
            ' stored value equal to the default leaves the dialog's own starting folder.
            If CStr(GetDefaultPath()) <> selectPath Then
                fbd.SelectedPath = selectPath
            End If
            '对话框上的提示内容
            fbd.Description = ResourceStrings.StringTable.GetString(583554)
            fbd.ShowNewFolderButton = False
            If fbd.ShowDialog() <> DialogResult.OK Then
                Return Nothing
            End If
            ' The choice is stored only after OK, so cancelling keeps the previously remembered
            ' folder.
            selectPath = fbd.SelectedPath
            '保存本次选择的文件夹
            WriteSetting(ResourceStrings.StringTable.GetString(19518), selectPath)

            ' The flag is inverted by IIf: True searches all subdirectories and False the top
            ' level only, so BrowseFolderFiles(True) also returns files in nested folders.
            directoryFiled = GetFilesWithWildcards(selectPath, CType(IIf(Not notOnlySelectDeepestFolder, FileIO.SearchOption.SearchTopLevelOnly, FileIO.SearchOption.SearchAllSubDirectories), FileIO.SearchOption), {ResourceStrings.StringTable.GetString(37256)}).ToArray()
            If directoryFiled.Length = 0 Then
                Return Nothing
            End If

            ' Suffix filtering applies only when fileType equals this resource string; any other
            ' value, including the empty default, returns every file the wildcard matched.
            If fileType = ResourceStrings.StringTable.GetString(20946) Then
                fileList = New List(Of String)
                directories = directoryFiled
                For i = 0 To directories.Length - 1
                    pathDetail = directories(i)
                    ' Each path is lowercased only for the comparison, while the list keeps the
                    ' path text as it was found.
                    If LCase(pathDetail).EndsWith(ResourceStrings.StringTable.GetString(37194)) Then
                        fileList.Add(pathDetail)
                    End If
                    If LCase(pathDetail).EndsWith(ResourceStrings.StringTable.GetString(37206)) Then
                        fileList.Add(pathDetail)
                    End If
                    If LCase(pathDetail).EndsWith(ResourceStrings.StringTable.GetString(37220)) Then
                        fileList.Add(pathDetail)
                    End If
                    If LCase(pathDetail).EndsWith(ResourceStrings.StringTable.GetString(37244)) Then
                        fileList.Add(pathDetail)
                    End If
                    If LCase(pathDetail).EndsWith(ResourceStrings.StringTable.GetString(19786)) Then
                        fileList.Add(pathDetail)
                    End If
                Next i
                ' An empty filtered list becomes Nothing, the same result as cancelling or finding
                ' no files.
                If fileList.Count > 0 Then
                    directoryFiled = fileList.ToArray()
                Else
                    directoryFiled = Nothing
                End If
            End If
        Catch ex As Exception
            MsgErr()
        End Try
        Return directoryFiled
    End Function

    '获取Excel文件所有工作表名称
    Public Function GetWorkbookSheetNames(ByVal xlsPath As String) As String()
        Dim sheetName_strArray() As String = Nothing
        Try
            xlsPath = Trim(xlsPath)
            ' After trimming, a blank path returns Nothing without opening anything or showing an
            ' error.
            If xlsPath = "" Then
                Return Nothing
            End If

            '压缩包格式的文件，从xml中读取工作表名称
            Try
                ' Only the two package suffixes are read as a zip; any error here, including a
                ' failing ZipFile constructor, is swallowed by the surrounding Catch so the next
                ' method can run.
                If LCase(xlsPath).EndsWith(ResourceStrings.StringTable.GetString(58700)) OrElse LCase(xlsPath).EndsWith(ResourceStrings.StringTable.GetString(58714)) Then
                    Dim zipFile31 As ZipFile
                    zipFile31 = New ZipFile(xlsPath, Encoding.Default)
                    Dim xmlReader As EXCEL必备工具箱.xmlClass = Nothing
                    ' Finally disposes both the archive and the reader even when GetSheetNameDic
                    ' throws, which leaves sheetName_strArray Nothing.
                    Try
                        xmlReader = New EXCEL必备工具箱.xmlClass(zipFile31)
                        ' The names are the dictionary's keys, in the order its Keys collection
                        ' gives them.
                        sheetName_strArray = xmlReader.GetSheetNameDic(True).Keys.ToArray()
                    Finally
                        zipFile31.Dispose()
                        If xmlReader IsNot Nothing Then xmlReader.Dispose()
                    End Try
                End If
            Catch ex As Exception
            End Try

            '通过数据连接读取工作表名称
            If sheetName_strArray Is Nothing AndAlso Not IsDirty Then
                ' The OleDb route runs only when the zip route produced nothing and IsDirty is
                ' False.
                Try
                    Dim dirSheetNameList As New List(Of String)
                    Dim sheetName As String = ""
                    Dim ext As String = RemoveTrailingSegment(LCase(xlsPath), False)
                    Dim strConnectionString As String = String.Empty
                    ' An exact match picks one connection string, and a four-character ext that
                    ' begins with the same resource picks the other; for a three-character
                    ' resource, that resource plus one more character takes the second branch. If
                    ' neither matches, the string stays empty, Open throws, and the empty Catch
                    ' leaves the array Nothing for the Excel fallback.
                    If ext = ResourceStrings.StringTable.GetString(62508) Then
                        strConnectionString = ResourceStrings.StringTable.GetString(583594) & xlsPath & ResourceStrings.StringTable.GetString(583690)
                    ElseIf Len(ext) = 4 AndAlso ext.StartsWith(ResourceStrings.StringTable.GetString(62508)) Then
                        strConnectionString = ResourceStrings.StringTable.GetString(572308) & xlsPath & ResourceStrings.StringTable.GetString(583774)
                    End If

                    '创建数据连接
                    Dim conn As New OleDbConnection(strConnectionString)
                    conn.Open()
                    ' With zero schema rows, lastIndex is -1, the loop is skipped, and the result
                    ' is an empty array.
                    Dim lastIndex As Integer = conn.GetSchema(ResourceStrings.StringTable.GetString(583860)).Rows.Count - 1
                    For zw_i As Integer = 0 To lastIndex
                        sheetName = CStr(conn.GetSchema(ResourceStrings.StringTable.GetString(583860)).Rows(zw_i)(ResourceStrings.StringTable.GetString(573178)))
                        '去掉工作表名称两端的引号
                        If sheetName.StartsWith(ResourceStrings.StringTable.GetString(19512)) AndAlso sheetName.EndsWith(ResourceStrings.StringTable.GetString(19512)) Then
                            ' The length check keeps a name made only of the two marks from being
                            ' cut; Mid from position 2 with length Len-2 drops one character at
                            ' each end, so a 7-character quoted name becomes 5 characters.
                            If Len(sheetName) > 2 Then
                                sheetName = Mid(sheetName, 2, Len(sheetName) - 2)
                            End If
                        End If
                        ' Only entries ending with this marker are kept, with their last character
                        ' removed; other schema rows are skipped, and a name already collected is
                        ' not added twice.
                        If sheetName.EndsWith(ResourceStrings.StringTable.GetString(15642)) Then
                            sheetName = Left(sheetName, Len(sheetName) - 1)
                            If Not dirSheetNameList.Contains(sheetName) Then
                                dirSheetNameList.Add(sheetName)
                            End If
                        End If
                    Next
                    conn.Close()
                    ' An empty list still gives a non-Nothing array, so the Excel fallback below
                    ' does not run in that case.
                    sheetName_strArray = dirSheetNameList.ToArray()
                Catch ex As Exception
                End Try
            End If

            '用Excel打开文件读取工作表名称
            If sheetName_strArray Is Nothing Then
                Dim wbk As Excel.Workbook = Nothing
                Dim workbookNames As List(Of String) = GetWorkbookNames()
                '先判断工作簿是否已被程序打开
                If workbookNames.Contains(GetLastPathSegment(xlsPath)) Then
                    wbk = ExcelApp.Workbooks(ExtractFileName(xlsPath))
                Else
                    Dim activeSht As Excel.Worksheet = CType(ExcelApp.ActiveSheet, Excel.Worksheet)
                    IsSheetBlank(activeSht, True)
                    wbk = ExcelApp.Workbooks.Open(xlsPath, False)
                End If
                Dim WorkSheets_list As New List(Of String)
                ' Workbook.Worksheets holds only worksheets, so chart sheets are not listed.
                For Each sht As Excel.Worksheet In wbk.Worksheets
                    WorkSheets_list.Add(sht.Name)
                Next
                sheetName_strArray = WorkSheets_list.ToArray()
                If Not workbookNames.Contains(GetLastPathSegment(xlsPath)) Then
                    ' Close(False) discards changes, so reading the names never saves the file.
                    CType(wbk, Excel._Workbook).Close(False)
                End If
            End If
        Catch ex As Exception
            ' The error is reported, and any names gathered before the failure are returned, which
            ' may be Nothing.
            MsgErr()
        End Try
        Return sheetName_strArray
    End Function
End Module
End Namespace
