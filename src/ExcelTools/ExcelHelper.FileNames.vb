' Helpers that filter, pick and trim file names, all driven by resource-string markers.
' FilterExcelFileName and IsSupportedFormat test a lowercased name's ending against the same
' resource suffixes, and IsDirty decides whether a shorter 3-character suffix also counts.
' ShowFilePicker gets paths from a folder or multi-file dialog, remembering the last folder in a
' setting, then keeps only names with an allowed extension. The last two functions cut text after
' the last separator or marker.
Imports EXCEL必备工具箱
Imports System.IO

Namespace Global.ExcelTools
Partial Module ExcelHelper
    Function FilterExcelFileName(ByVal a As String) As String
        Dim lowerName As String
        Dim str As String
        lowerName = LCase(a)
        str = ""
        Try
            ' A name whose file part starts with this resource prefix is rejected outright, before
            ' any suffix test.
            If Left(CStr(ExtractFileName(lowerName)), 2) = CStr(GetResourceString(51120)) Then
                Return ""
            End If
            If IsDirty Then
                ' The Left(Right(…,5),4) test matches the 4-character suffix one position earlier,
                ' so a 5-character ending whose first four characters match also passes.
                If Right(lowerName, 3) = CStr(GetResourceString(133518)) Or Right(lowerName, 4) = CStr(GetResourceString(133528)) Or Left(Right(lowerName, 5), 4) = ResourceStrings.StringTable.GetString(133528) Then
                    str = a
                End If
            Else
                If Right(lowerName, 4) = CStr(GetResourceString(133528)) Or Left(Right(lowerName, 5), 4) = ResourceStrings.StringTable.GetString(133528) Then
                    str = a
                End If
            End If
        Catch ex As Exception
        End Try
        ' The original, un-lowercased name is returned on a match; no match or any exception gives
        ' an empty string.
        Return str
    End Function
    ''' <summary>
    ''' a picks folder mode over file mode, b makes the folder search recursive, e is a
    ''' "|"-separated extension list, and g is one path to exclude.
    ''' </summary>
    Function ShowFilePicker(a As Boolean, b As Boolean, e As String, Optional g As String = "", Optional m As String = "请选择文件夹：", Optional n As String = "请选择一个或多个文档") As List(Of String)
        Dim list As New List(Of String)
        Dim dir() As String = Nothing
        Try
            Dim dirType() As String = e.Split("|"c)
            Dim dirType2 As String = ""
            For Each Item As String In dirType
                dirType2 &= ResourceStrings.StringTable.GetString(571192) & Item & ResourceStrings.StringTable.GetString(21710)
            Next
            ' Drops the last character of the joined filter text, which ends with the separator
            ' appended after each item.
            dirType2 = Left(dirType2, dirType2.Length - 1)
            If a Then
                Dim dialog As New FolderBrowserDialog()
                Dim dirPath As String = ReadSetting(ResourceStrings.StringTable.GetString(19518))
                If My.Computer.FileSystem.DirectoryExists(dirPath) Then
                    dialog.SelectedPath = dirPath
                End If
                dialog.Description = m
                If dialog.ShowDialog() = DialogResult.OK Then
                    dirPath = dialog.SelectedPath
                    WriteSetting(ResourceStrings.StringTable.GetString(19518), dirPath)
                Else
                    ' Cancelling the folder dialog returns the empty list. Cancelling the file
                    ' dialog leaves dir as Nothing and is caught at the check below.
                    Return list
                End If
                dir = GetFilesWithWildcards(dirPath, CType(IIf(b = False, FileIO.SearchOption.SearchTopLevelOnly, FileIO.SearchOption.SearchAllSubDirectories), FileIO.SearchOption), New String() {ResourceStrings.StringTable.GetString(37256)}).ToArray
            Else
                Dim fileDialog As New OpenFileDialog
                Dim dirPath As String = ReadSetting(ResourceStrings.StringTable.GetString(19518))
                If My.Computer.FileSystem.DirectoryExists(dirPath) Then
                    fileDialog.InitialDirectory = dirPath
                End If
                fileDialog.Filter = ResourceStrings.StringTable.GetString(571200) & dirType2 & ResourceStrings.StringTable.GetString(571214) & dirType2
                fileDialog.Multiselect = True
                fileDialog.Title = n
                If fileDialog.ShowDialog() = DialogResult.OK Then
                    dirPath = GetDirectoryPath(fileDialog.FileName)
                    ' A trailing separator is trimmed so the stored folder setting is written
                    ' without one.
                    If dirPath.EndsWith(ResourceStrings.StringTable.GetString(17706)) Then
                        dirPath = Left(dirPath, dirPath.Length - 1)
                    End If
                    WriteSetting(ResourceStrings.StringTable.GetString(19518), dirPath)
                    dir = fileDialog.FileNames
                End If
            End If
            If dir Is Nothing Then
                Return list
            End If
            '获取文件夹内所有文件名，进行过滤，保存在数组当中
            For Each Item As String In dir
                If Not Path.GetFileName(Item).StartsWith(ResourceStrings.StringTable.GetString(51120)) Then
                    For Each ext As String In dirType
                        ' Extensions are compared lowercased. A path is kept once only, and the
                        ' excluded path g is skipped. The Contains check scans the whole list, so
                        ' cost grows with the square of the count.
                        If LCase(Path.GetExtension(Item)) = ResourceStrings.StringTable.GetString(29170) & LCase(ext) AndAlso Item <> g AndAlso list.Contains(Item) = False Then
                            list.Add(Item)
                        End If
                    Next
                End If
            Next
            dir = list.ToArray
            ' The filtered paths are sorted in place through ExcelToolboxForm15's routine, then
            ' copied back into the list.
            EXCEL必备工具箱.ExcelToolboxForm15.支持带数字的文本数组排序(dir, True, False)
            list = dir.ToList
        Catch ex As Exception
            ' After an error the message is shown and whatever the list held so far is returned.
            MsgErr()
        End Try
        Return list
    End Function
    Function IsSupportedFormat(a As String) As Boolean
        Try
            a = LCase(a)
            ' Select Case True runs the cases in order, so the IsDirty suffix is only checked when
            ' both 4-character tests fail.
            Select Case True
                Case Right(a, 4) = ResourceStrings.StringTable.GetString(133528)
                    Return True
                Case Left(Right(a, 5), 4) = ResourceStrings.StringTable.GetString(133528)
                    Return True
                Case IsDirty
                    If Right(a, 3) = ResourceStrings.StringTable.GetString(133518) Then
                        Return True
                    End If
            End Select
        Catch ex As Exception
            MsgErr()
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Keeps the text after the last separator, then the text from the last marker on. With b True
    ''' the marker is included: for a 9-character remainder with the marker at 5, 5 characters are
    ''' kept, or 4 when b is False.
    ''' </summary>
    Function RemoveTrailingSegment(a As String, Optional b As Boolean = True) As String
        Dim return1 As String = a
        Dim index As Integer = InStrRev(return1, CStr(GetResourceString(17706)))
        If index > 0 Then
            return1 = Right(return1, return1.Length - index)
        End If
        Dim span As Integer = CInt(IIf(b = True, 1, 0))
        index = InStrRev(return1, CStr(GetResourceString(29170)))
        If index > 0 Then '包含扩展名
            return1 = Right(return1, return1.Length - index + span)
        End If
        Return return1
    End Function
    Function GetLastPathSegment(a As String) As String
        Dim start As Integer
        Dim stri As String = a
        ' With no separator the whole string comes back. A 10-character string with its last
        ' separator at 4 yields its final 6 characters.
        start = InStrRev(a, CStr(GetResourceString(17706)))
        If start <= 0 Then
            Return stri
        Else
            Return Right(a, Len(a) - start)
        End If
    End Function
End Module
End Namespace
