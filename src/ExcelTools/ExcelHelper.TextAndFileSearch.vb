' Utility routines for the add-in: building a file path that does not yet exist by bumping or
' appending a numeric suffix, finding the nth occurrence of a substring, totalling the cells of a
' multi-area range, checking that a workbook reference was obtained, and listing files by wildcard
' while skipping folders that fail. The routines do not depend on each other. Each one catches its
' own exceptions, reports them through MsgErr and then returns a default or partial result.
Imports EXCEL必备工具箱
Imports System.IO
Imports Excel = Microsoft.Office.Interop.Excel

Namespace Global.ExcelTools
Partial Module ExcelHelper

    ''' <summary>
    ''' 生成不重名的文件路径：文件已存在时 文件名末尾数字递增 或 追加编号 并规范长度
    ''' </summary>
    ''' <param name="sourceString">文件完整路径</param>
    ''' <param name="down2up">默认false 末尾数字直接递增 为true时 只有分隔符后的数字才递增</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReformatText(
                          ByVal sourceString As String,
                          Optional ByVal down2up As Boolean = False
                          ) As String
        ' zero holds the result and stays empty if any step throws, so callers get an empty string
        ' on failure.
        Dim zero$ = ""
        Try
            Dim head$, body$, tail$
            head = Path.GetDirectoryName(sourceString)
            ' Makes head end with resource string 17706 so that head & body & tail rebuilds a full
            ' path.
            If Right(head, 1) <> DirectCast(GetResourceString(17706), String) Then
                head = head & ResourceStrings.StringTable.GetString(17706)
            End If
            body = Path.GetFileNameWithoutExtension(sourceString)
            tail = Path.GetExtension(sourceString)

            Dim l%
            ' l is the room left for the file name within a 255-character path, e.g. a
            ' 200-character head and a 5-character tail leave 50. When four or fewer characters
            ' remain, an empty string is returned.
            l = 255 - Len(head) - Len(tail)
            If l - 4 <= 0 Then Return ""
            ' Only an over-long input is cut, to l - 4 characters, which leaves four characters
            ' for later suffixes. Lengths are not checked again inside the loop.
            If Len(sourceString) > 255 Then
                body = Mid(body, 1, l - 4)
                sourceString = head & body & tail
            End If

            Dim s$ = "", x$ = "", y$ = ""
            Dim numStart% = 0
            Dim hasNumber As Boolean
            Dim cb%, i%
            ' Each pass derives a new name from the current one and repeats until no file exists
            ' at that path.
            Do While File.Exists(sourceString)
                s = Path.GetFileNameWithoutExtension(sourceString)
                If IsNumeric(Right(s, 1)) Then
                    hasNumber = True
                    ' With down2up, a trailing number counts only when it follows the last
                    ' occurrence of resource string 5242; otherwise the name is treated as
                    ' unnumbered.
                    If down2up Then
                        cb = InStrRev(s, DirectCast(GetResourceString(5242), String), -1, CompareMethod.Binary)
                        If cb = 0 Then hasNumber = False
                        If cb > 0 AndAlso cb < Len(s) Then
                            x = Right(s, Len(s) - cb)
                            If Not IsNumeric(x) Then hasNumber = False
                        End If
                    End If
                    If Not hasNumber Then
                        ' Unnumbered names get resource string 583348 appended to the body.
                        body = body & DirectCast(GetResourceString(583348), String)
                    Else
                        numStart = 0
                        ' Scans backwards for the last non-digit. numStart is its position, or 0
                        ' if the name is all digits. For "report12", numStart = 6, dm = "report",
                        ' x = "12" and y = "13".
                        For i = Len(s) To 1 Step -1
                            If Not IsNumeric(Mid(s, i, 1)) Then
                                numStart = i
                                Exit For
                            End If
                        Next
                        Dim dm$ = Left(s, numStart)
                        x = Right(s, Len(s) - numStart)
                        y = Format(Val(x) + 1, "")
                        ' Keeps the width of leading zeros: x = "007" gives y = "8", so two copies
                        ' of resource string 11050 are prefixed to restore three characters.
                        If Len(x) > Len(y) Then
                            y = StrDup(Len(x) - Len(y), ResourceStrings.StringTable.GetString(11050)) & y
                        End If
                        body = dm & y
                    End If
                Else
                    ' Names that do not end in a digit always take the append path, whatever
                    ' down2up is.
                    body = body & ResourceStrings.StringTable.GetString(583348)
                End If
                sourceString = head & body & tail
            Loop

            zero = sourceString
        Catch ex As Exception
            MsgErr()
        End Try
        Return zero
    End Function

    ''' <summary>
    '''  获取一段字符串在另一段字符串中第n次出现的位置
    ''' </summary>
    ''' <param name="all">被搜索的字符串</param>
    ''' <param name="str">搜索的字符串</param>
    ''' <param name="start">第几次出现 正整数</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function FindNthOccurrence(ByVal all As String, ByVal str As String, ByVal start As Integer) As Integer
        Dim s As Integer = 0
        Dim cb As Integer = 0
        Dim n As Integer = 0
        Dim len2 As Integer = Len(all)

        Try
            ' A non-positive n returns 0 at once.
            If start <= 0 Then Return 0
            ' all is cut from the left after each match, and s accumulates the match position in
            ' the original string. For "a,b,c" with "," and start 2: first cb = 2, so s = 2 and
            ' all becomes "b,c"; then cb = 2 again, so s = 2 + 2 - 1 + 1 = 4.
            Do While all.Contains(str)
                cb = InStr(all, str, CompareMethod.Binary)
                n = n + 1
                If n = 1 Then
                    s = cb
                Else
                    s = s + cb - 1 + Len(str)
                End If
                If n = start Then Exit Do
                all = Right(all, Len(all) - (cb - 1) - Len(str))
            Loop
            ' Fewer matches than requested returns the original length, while no match at all
            ' returns 0.
            If n > 0 AndAlso start > n Then
                s = len2
            End If
        Catch ex As Exception
            MsgErr()
        End Try
        Return s
    End Function

    ''' <summary>
    ''' 获取区域中单元格的总数 各区域行数乘列数之和
    ''' </summary>
    ''' <param name="sht"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CountRangeCells(ByRef sht As Excel.Range) As Long
        Dim iarea%, areaCNT%
        Dim rows_Count& = 0, cols_Count& = 0
        Try
            ' The result accumulates in the function name, so a Nothing range returns 0. The
            ' counts are Long because a whole sheet's rows times columns exceeds the Integer
            ' range.
            If Not sht Is Nothing Then
                areaCNT = sht.Areas.Count
                For iarea = 1 To areaCNT
                    ' Each area of a multi-area range is counted on its own, with rows taken from
                    ' CountRows.
                    rows_Count = CountRows(sht.Areas(iarea).Rows)
                    cols_Count = sht.Areas(iarea).Columns.Count
                    CountRangeCells = CountRangeCells + rows_Count * cols_Count
                Next
            End If
        Catch ex As Exception
            MsgErr()
        End Try
    End Function

    ''' <summary>
    ''' 检查零时工作簿是否已打开
    ''' </summary>
    ''' <param name="tmpName">工作簿Path</param>
    ''' <param name="fullName">要提示的工作簿Path</param>
    ''' <remarks></remarks>
    Public Function ValidateWorkbookPath(
                              ByRef Book As Excel.Workbook,
                              tmpName As String,
                              fullName As String) As Boolean
        Dim flag As Boolean = False
        Dim OpenState As Boolean = False
        Try
            ' Only a non-Nothing workbook yields True. Otherwise an information message ending
            ' with fullName is shown, with text 583374 inserted when fullName and tmpName have the
            ' same file name.
            If Book Is Nothing Then
                OpenState = CBool(IIf(Path.GetFileName(fullName) = Path.GetFileName(tmpName), True, False))
                MsgBox(ResourceStrings.StringTable.GetString(583356) & IIf(OpenState, ResourceStrings.StringTable.GetString(583374), "") & GetResourceString(10494) & ResourceStrings.StringTable.GetString(10494) & ResourceStrings.StringTable.GetString(583448) & fullName, MsgBoxStyle.Information, GetResourceString(3290))
            Else
                flag = True
            End If
        Catch ex As Exception
            MsgErr()
        End Try
        Return flag
    End Function

    ''' <summary>
    ''' C# Directory.GetFiles()的替代品  
    ''' Skip UnauthorizedAccessExceptions, PathTooLongExceptions, and the ArgumentException 
    ''' resulting from full drive specification.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetFilesWithWildcards(path As String, searchOption As Microsoft.VisualBasic.FileIO.SearchOption, ParamArray wildcards() As String) As System.Collections.ObjectModel.ReadOnlyCollection(Of String)

        Dim Results As New List(Of String)

        ' ReadOnlyCollection wraps Results rather than copying it, so an early return or the error
        ' path returns whatever has been collected.
        Dim ReadOnly_List As New System.Collections.ObjectModel.ReadOnlyCollection(Of String)(Results)

        Try
            ' The first three characters of the Windows folder path give the system drive root,
            ' such as "C:\".
            Dim windowsDir As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Windows).Substring(0, 3)
            ''处理搜索全盘符中的时候
            If UCase(path) = windowsDir OrElse UCase(path) & ResourceStrings.StringTable.GetString(17706) = windowsDir Then
                If searchOption = Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories Then
                    Dim msg = MsgBox(ResourceStrings.StringTable.GetString(583464), MsgBoxStyle.YesNo + MsgBoxStyle.Question, ResourceStrings.StringTable.GetString(7096))
                    If msg = vbNo Then Return ReadOnly_List
                End If
            End If

            ' Top-level files are collected once here. Recursion starts from each subdirectory
            ' inside its own Try, so a subtree that fails is skipped without losing the rest.
            Results.AddRange(My.Computer.FileSystem.GetFiles(path, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, wildcards))

            If searchOption = Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories Then
                ''Loop through subdirectories
                For Each SingleDir As String In System.IO.Directory.GetDirectories(path)
                    Try
                        ''Add subdirectory files to the list
                        Results.AddRange(My.Computer.FileSystem.GetFiles(SingleDir, Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories, wildcards))

                    Catch ex As Exception
                        'Skip folders to which we don’t have permission or Which are too deep
                    End Try
                Next
            End If
            ReadOnly_List = New System.Collections.ObjectModel.ReadOnlyCollection(Of String)(Results)
        Catch
            MsgErr()
        End Try

        Return ReadOnly_List

    End Function


End Module
End Namespace
