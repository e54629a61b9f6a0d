' Keeps a list of sheet names in ListBox1 and writes it into an Excel range. Names are added one
' at a time through an input prompt, and duplicates are skipped. A separate handler hides the form
' while the user picks a target cell in Excel, then fills the cells downward with the list. Other
' handlers look up a worksheet by name, save the selected tab's text to settings, and set whether
' Czml is enabled from Radiofiles.
Imports Microsoft.Office.Tools.Excel
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports ExcelTools

Partial Public Class ExcelToolboxForm3
    Inherits System.Windows.Forms.Form
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label

    ''' <summary>
    ''' Any failure in the lookup returns Nothing instead of an exception, so callers must test the
    ''' result for Nothing. This covers an unknown name and a sheet that does not cast to Worksheet.
    ''' </summary>
    Private Function GetWorksheet(ByRef book As Microsoft.Office.Interop.Excel.Workbook, ByVal sheetName As String) As Microsoft.Office.Interop.Excel.Worksheet
        Dim sheet As Microsoft.Office.Interop.Excel.Worksheet
        Try
            sheet = CType(book.Sheets(sheetName), Microsoft.Office.Interop.Excel.Worksheet)
        Catch ex As Exception
            sheet = Nothing
        End Try
        Return sheet
    End Function

    Private Sub OnSheetCheckClick(ByVal sender As Object, ByVal e As EventArgs)
        ' The setting is written only while _formLoadedFlag is False, and the key comes from the
        ' string table.
        If _formLoadedFlag = False Then
            ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(62304), TabControl1.SelectedTab.Text)
        End If
    End Sub

    Private Sub LoadSheetNames(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' The input box returns an empty string when the user cancels or leaves it blank, and
            ' the If below skips both cases.
            Dim name As String = InputBox(ResourceStrings.StringTable.GetString(63188), "", "", -1, -1)
            If name <> "" Then
                ' Contains uses string equality, so names that differ only in case are both added.
                If Not ListBox1.Items.Contains(name) Then
                    ListBox1.Items.Add(name)
                End If
            End If
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub CreateSheetFromInput(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Object
        Try
            ' An empty list stops here with a message, before Excel is touched at all.
            If ListBox1.Items.Count = 0 Then
                MsgBox(ResourceStrings.StringTable.GetString(63212), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                Exit Sub
            End If
            ' A workbook is created if none is open, so Excel's InputBox has cells for the user to
            ' select.
            If ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                ExcelHelper.ExcelApp.Workbooks.Add()
            End If
            ' The form is hidden so the user can reach the Excel window to make a selection.
            Me.Hide()
            ' With Type:=8, Excel's InputBox returns a Range, or False if the user cancels.
            target = ExcelHelper.ExcelApp.InputBox(ResourceStrings.StringTable.GetString(63244), ResourceStrings.StringTable.GetString(3290), Type:=8)
            If TypeName(target) = ResourceStrings.StringTable.GetString(3388) Then
                ' Transpose turns the one-row array into a column, so three names with A1 selected
                ' fill A1:A3.
                CType(target, Microsoft.Office.Interop.Excel.Range).Resize(ListBox1.Items.Count).Value = ExcelHelper.ExcelApp.WorksheetFunction.Transpose(ListBox1.Items.Cast(Of String)().ToArray())
            End If
            Me.Show()
        Catch ex As Exception
            ExcelHelper.MsgErr()
            ' The form is shown again after an error so it is not left hidden.
            Me.Show()
        End Try
    End Sub

    Private Sub UpdateRadioState(ByVal sender As Object, ByVal e As EventArgs)
        If Radiofiles.Checked Then
            Czml.Enabled = False
        Else
            Czml.Enabled = True
        End If
    End Sub

End Class
