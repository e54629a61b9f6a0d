' Holds three menu handlers that move the two-column grid to and from text. Each grid row becomes
' a line of the form first cell, separator resource text, second cell, terminator resource text.
' The two export handlers build that text the same way: one writes it to a fixed path from
' resources, the other to a path picked by the user. The import handler splits such text back into
' rows. The save and open dialogs share one stored folder setting, and every handler sends any
' exception to the shared error message.
Partial Public Class ComparisonToolForm
    Inherits Form

    ''' <summary>
    ''' Writes the grid text to a path made from two resource strings, or shows a message when no
    ''' row qualifies.
    ''' </summary>
    Private Sub CopyGridAsText(sender As Object, e As EventArgs) Handles 保存ToolStripMenuItem.Click
        Try
            Dim NewData As String = ""
            Dim one As String = ""
            Dim firstText As String = ""
            Dim secondText As String = ""

            '读取DataGridView控件的数据
            Dim myDatagrid As DataGridView = DataGridView1
            ' Commits a cell still being edited so that its typed value is read too.
            myDatagrid.EndEdit()

            For k As Integer = 0 To myDatagrid.Rows.Count - 1
                one = ""
                firstText = CStr(myDatagrid.Rows(k).Cells(0).Value)
                secondText = CStr(myDatagrid.Rows(k).Cells(1).Value)
                ' Rows where either cell is empty are dropped; CStr of an empty cell gives
                ' Nothing, which VB compares as equal to "". For example, cells "a" and "b" add
                ' "a", the separator, "b" and the terminator, while "a" with an empty second cell
                ' adds nothing.
                If firstText <> "" AndAlso secondText <> "" Then
                    one = firstText & CStr(GetResourceText(170812)) & secondText & ResourceLoader.StringResources.GetString(10494)
                End If
                If one <> "" Then
                    NewData = NewData & one
                End If
            Next

            myDatagrid = Nothing

            ' The same encoding resource is used when reading in ImportFileToGrid, so exported
            ' files can be read back.
            If NewData <> "" Then
                '将数据写入文本文件
                IO.File.WriteAllText(Trim(ResourceLoader.StringResources.GetString(21094)) & CStr(GetResourceText(170772)), NewData, System.Text.Encoding.GetEncoding(CStr(GetResourceText(11902))))
            Else
                MsgBox(GetResourceText(171198), MsgBoxStyle.Information, GetResourceText(3290))
            End If

        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try

    End Sub

    ''' <summary>
    ''' Builds the same text as CopyGridAsText but asks for a target path first and stops before the
    ''' dialog when no row qualifies.
    ''' </summary>
    Private Sub ExportGridToFile(sender As Object, e As EventArgs) Handles 导出ToolStripMenuItem.Click
        Try
            Dim NewData As String = ""
            Dim one As String = ""
            Dim firstText As String = ""
            Dim secondText As String = ""

            '读取DataGridView控件的数据
            Dim myDatagrid As DataGridView = DataGridView1
            myDatagrid.EndEdit()

            For k As Integer = 0 To myDatagrid.Rows.Count - 1
                one = ""
                firstText = CStr(myDatagrid.Rows(k).Cells(0).Value)
                secondText = CStr(myDatagrid.Rows(k).Cells(1).Value)
                If firstText <> "" AndAlso secondText <> "" Then
                    one = firstText & CStr(GetResourceText(170812)) & secondText & ResourceLoader.StringResources.GetString(10494)
                End If
                If one <> "" Then
                    NewData = NewData & one
                End If
            Next

            myDatagrid = Nothing

            If NewData = "" Then
                MsgBox(ResourceLoader.StringResources.GetString(171234), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Return
            End If

            Dim outPath As String = ""
            Dim saveFileDialog As New SaveFileDialog

            ' The start folder is used only if the saved folder still exists; the chosen folder is
            ' stored for the next dialog.
            Dim lastDir As String = ExcelTools.ExcelHelper.ReadSetting(CStr(GetResourceText(19518)))
            If My.Computer.FileSystem.DirectoryExists(lastDir) Then
                saveFileDialog.InitialDirectory = lastDir
            End If
            saveFileDialog.Filter = ResourceLoader.StringResources.GetString(171270)
            saveFileDialog.Title = ResourceLoader.StringResources.GetString(171310)

            ' The form is hidden while the dialog is open and shown again on both the cancel path
            ' and the OK path.
            Me.Hide()
            If saveFileDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                Me.Show()
                Return
            End If

            outPath = saveFileDialog.FileName
            ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(19518), ExcelTools.ExcelHelper.GetDirectoryPath(outPath))
            Me.Show()

            '将数据写入文本文件
            IO.File.WriteAllText(outPath, NewData, System.Text.Encoding.GetEncoding(ResourceLoader.StringResources.GetString(11902)))

        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try

    End Sub

    ''' <summary>
    ''' Loads a chosen file into the grid, replacing its rows, and returns silently on empty text or
    ''' when the separator or the terminator is missing.
    ''' </summary>
    Private Sub ImportFileToGrid(sender As Object, e As EventArgs) Handles 导入ToolStripMenuItem.Click
        Try
            Dim strxmlfile As String = ""
            Dim mypath As New OpenFileDialog

            Dim lastDir As String = ExcelTools.ExcelHelper.ReadSetting(CStr(GetResourceText(19518)))
            If My.Computer.FileSystem.DirectoryExists(lastDir) Then
                mypath.InitialDirectory = lastDir
            End If
            mypath.Filter = ResourceLoader.StringResources.GetString(171270)
            mypath.Title = CStr(GetResourceText(171340))

            Me.Hide()
            If mypath.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                Me.Show()
                Return
            End If

            strxmlfile = mypath.FileName
            ExcelTools.ExcelHelper.WriteSetting(CStr(GetResourceText(19518)), ExcelTools.ExcelHelper.GetDirectoryPath(strxmlfile))
            Me.Show()

            Dim content As String = IO.File.ReadAllText(strxmlfile, System.Text.Encoding.GetEncoding(ResourceLoader.StringResources.GetString(11902)))
            If content = "" Then
                Return
            End If
            If Not content.Contains(ResourceLoader.StringResources.GetString(170812)) Then
                Return
            End If
            If Not content.Contains(CStr(GetResourceText(10494))) Then
                Return
            End If

            ' Each piece after splitting on the terminator becomes one grid row, in file order.
            Dim lines As String() = ExcelTools.ExcelHelper.SplitText(content, ResourceLoader.StringResources.GetString(10494))

            '添加数据表
            Dim myDatagrid As DataGridView = DataGridView1
            myDatagrid.EndEdit()

            ' Rows are cleared, then one fewer row than there are pieces is added; for example,
            ' three pieces add two rows.
            If lines.Length > 0 Then
                myDatagrid.Rows.Clear()
            End If
            If lines.Length > 1 Then
                myDatagrid.Rows.Add(lines.Length - 1)
            End If

            Dim array As String()
            For index As Integer = 0 To lines.Length - 1
                ' Pieces equal to resource 170800 are skipped, and so is any piece that does not
                ' split into exactly two parts. Written cells go to the row with the same index as
                ' the piece, so a skipped piece leaves its row blank.
                If lines(index) <> ResourceLoader.StringResources.GetString(170800) Then
                    array = ExcelTools.ExcelHelper.SplitText(lines(index), CStr(GetResourceText(170812)))
                    If array.Length = 2 Then
                        DataGridView1.Item(0, index).Value = array(0)
                        DataGridView1.Item(1, index).Value = array(1)
                    End If
                End If
            Next

            myDatagrid = Nothing

        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try

    End Sub

End Class
