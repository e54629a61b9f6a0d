''' <summary>The picture list ToolboxForm9's jobs read, which no file held: the pictures of a
''' chosen folder (its subfolders too when asked) or the files chosen, in ExcelHelper.State from
''' index 1 on (index 0 unused); State is False when the choice is cancelled.</summary>
Partial Public Class ToolboxForm9

    Private Sub 同时支持按文件夹或所选文件获取所有图片全名函数(ByVal byFolder As Boolean, ByVal withSubfolders As Boolean, ByVal multiSelect As Boolean, ByVal startPath As String, ByVal filter As String, ByVal title As String)
        Dim names As New List(Of Object) From {Nothing}
        If byFolder Then
            Using dlg As New FolderBrowserDialog()
                dlg.Description = title
                dlg.SelectedPath = startPath
                If dlg.ShowDialog() <> DialogResult.OK Then
                    ExcelTools.ExcelHelper.State = False
                    Exit Sub
                End If
                For Each f As String In IO.Directory.GetFiles(dlg.SelectedPath, "*", If(withSubfolders, IO.SearchOption.AllDirectories, IO.SearchOption.TopDirectoryOnly))
                    If GetFullPICName(f) <> "" Then names.Add(f)
                Next
            End Using
        Else
            Using dlg As New OpenFileDialog()
                dlg.Title = title
                dlg.Multiselect = multiSelect
                dlg.InitialDirectory = startPath
                If filter.Contains("|") Then dlg.Filter = filter
                If dlg.ShowDialog() <> DialogResult.OK Then
                    ExcelTools.ExcelHelper.State = False
                    Exit Sub
                End If
                names.AddRange(dlg.FileNames)
            End Using
        End If
        ExcelTools.ExcelHelper.State = names.ToArray()
    End Sub

    ''' <summary>Brings the form to the front.</summary>
    Private Shared Sub ActivateWindow(ByVal form As Form)
        form.Activate()
    End Sub
End Class
