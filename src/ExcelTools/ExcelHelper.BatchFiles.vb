Imports EXCEL必备工具箱

Namespace Global.ExcelTools
Partial Module ExcelHelper

    ''' <summary>After a tool failed: Excel redraws, alerts, runs events and shows its cursor and status bar again.</summary>
    Public Sub RestoreExcelState()
        ExcelApp.ScreenUpdating = True
        ExcelApp.DisplayAlerts = True
        ExcelApp.EnableEvents = True
        ExcelApp.Cursor = Excel.XlMousePointer.xlDefault
        ExcelApp.StatusBar = False
    End Sub


    ''' <summary>Asks for the files a batch job works on: a folder's files that fit the pattern (its subfolders too
    ''' when asked) or files picked in a dialog. State then holds False when cancelled, else the paths
    ''' from index 1 on, leaving out the one named by exclude.</summary>
    Public Sub CollectFiles(ByVal byFolder As Boolean, ByVal subFolders As Boolean, ByVal multiSelect As Boolean,
                            ByVal exclude As String, ByVal description As String, ByVal pattern As String)
        Dim found As String()
        If byFolder Then
            Dim dialog As New FolderBrowserDialog
            If dialog.ShowDialog() <> DialogResult.OK Then State = False : Return
            found = IO.Directory.GetFiles(dialog.SelectedPath, pattern, If(subFolders, IO.SearchOption.AllDirectories, IO.SearchOption.TopDirectoryOnly))
        Else
            Dim dialog As New OpenFileDialog With {.Multiselect = multiSelect, .Filter = description & "|" & pattern}
            If dialog.ShowDialog() <> DialogResult.OK Then State = False : Return
            found = dialog.FileNames
        End If
        Dim files As New List(Of String) From {""}
        files.AddRange(found.Where(Function(f) f <> exclude))
        State = files.ToArray()
    End Sub

    ''' <summary>Keeps a tool window's choices: each box, option and entry under its container's name and its own.</summary>
    Public Sub SaveSettings(ByVal form As Control)
        For Each c As Control In form.Controls
            Dim key As String = form.Name & "." & c.Name
            If TypeOf c Is CheckBox Then
                WriteSetting(key, If(CType(c, CheckBox).Checked, "1", ""))
            ElseIf TypeOf c Is RadioButton Then
                WriteSetting(key, If(CType(c, RadioButton).Checked, "1", ""))
            ElseIf TypeOf c Is TextBox OrElse TypeOf c Is ComboBox OrElse TypeOf c Is NumericUpDown Then
                WriteSetting(key, c.Text)
            ElseIf c.HasChildren Then
                SaveSettings(c)
            End If
        Next
    End Sub

    ''' <summary>A cell's value as a file name: characters a file name can't hold become "_" (or are dropped).</summary>
    Public Function GetValidFileName(ByVal value As Object, ByVal replace As Boolean) As String
        Dim name As String = CStr(value)
        For Each c As Char In IO.Path.GetInvalidFileNameChars()
            name = name.Replace(c, If(replace, "_", ""))
        Next
        Return name.Trim()
    End Function

End Module
End Namespace
