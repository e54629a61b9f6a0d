' Lets the user pick a text file, stores the file's folder as a setting, and fills the first two
' columns of DataGridView1 with pairs parsed from that file's text. Loading the form shows help,
' and the close button closes it.
Imports System.IO
Imports System.Text

Partial Public Class ExcelToolForm2
    Inherits Form

	Private Sub OnFormLoad(ByVal a As System.Object, ByVal b As System.EventArgs)
		ExcelTools.ExcelHelper.ShowHelp(Me)
	End Sub

	Private Sub ImportButton_Click(ByVal a As System.Object, ByVal b As System.EventArgs)
		Try
			Dim path As String = ""
			Dim OPF As New OpenFileDialog
			Dim folder As String = CStr(ExcelTools.ExcelHelper.ReadSetting(GetExcelItem(19518)))
			If My.Computer.FileSystem.DirectoryExists(folder) Then
				OPF.InitialDirectory = folder
			End If
			OPF.Filter = CStr(GetExcelItem(171270))
			OPF.Title = CStr(GetExcelItem(171340))
			' The form is hidden while the dialog is open and shown again on both the cancel path
			' and the OK path.
			Me.Hide()
			If OPF.ShowDialog <> DialogResult.OK Then
				Me.Show()
				Exit Sub
			End If
			path = OPF.FileName()
			ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(19518), ExcelTools.ExcelHelper.GetDirectoryPath(path))
			Me.Show()
			Dim str As String = File.ReadAllText(path, Encoding.GetEncoding(CStr(GetExcelItem(11902))))
			' An empty file, or text lacking either separator, ends the import before the grid is
			' touched.
			If str = "" Then
				Exit Sub
			End If
			If Not str.Contains(CStr(GetExcelItem(170812))) Then
				Exit Sub
			End If
			If Not str.Contains(ResourceLoader.StringResources.GetString(10494)) Then
				Exit Sub
			End If
			Dim names() As String = ExcelTools.ExcelHelper.SplitText(str, CStr(GetExcelItem(10494)))
			Dim da As DataGridView = Me.DataGridView1
			da.EndEdit()
			If names.Length > 0 Then
				da.Rows.Clear()
			End If
			If names.Length > 1 Then
				' Rows are added for all but one entry, so entry index i is used as the row index.
				da.Rows.Add(names.Length - 1)
			End If
			For i As Integer = 0 To names.Length - 1
				If names(i) <> ResourceLoader.StringResources.GetString(170800) Then
					Dim fer() As String = ExcelTools.ExcelHelper.SplitText(names(i), CStr(GetExcelItem(170812)))
					' Only entries that split into exactly two parts fill a row, so other entries
					' leave their row blank.
					If fer.Length = 2 Then
						Me.DataGridView1(0, i).Value = fer(0)
						Me.DataGridView1(1, i).Value = fer(1)
					End If
				End If
			Next
			da = Nothing
		Catch ex As Exception
			' Any failure, such as an unreadable file, shows the error message and can leave the
			' grid partly filled.
			ExcelTools.ExcelHelper.MsgErr()
		End Try
	End Sub

	Private Sub CloseButton_Click(ByVal a As System.Object, ByVal b As System.EventArgs)
		Me.Close()
	End Sub

End Class
