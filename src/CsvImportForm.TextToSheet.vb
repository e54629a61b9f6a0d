Imports System.IO

' Members the form's files call that no file declares, written from their callers.
Partial Public Class CsvImportForm

    ''' <summary>Hidden text by number: the same opaque token as the other providers.</summary>
    Private Shared Function GetResourceText(ByVal id As Integer) As Object
        Return ResourceStrings.StringTable.GetString(id)
    End Function

    ''' <summary>What a setting reads when nothing was saved under its key.</summary>
    Private Shared Function GetSharedValue() As Object
        Return ""
    End Function

    ''' <summary>Writes the text to the sheet from A1 on: one row a line, one cell a field cut at
    ''' the separator the list names ("自动" takes a tab, else a comma, else a semicolon; a name
    ''' not in the list is the separator itself). A file name given names the sheet.</summary>
    Private Sub TextToSheet(ByVal sheet As Excel.Worksheet, ByVal text As String, ByVal separatorName As String, ByVal fileName As String)
        Dim lines() As String = text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).TrimEnd(ChrW(10)).Split(ChrW(10))
        Dim separator As String
        Select Case separatorName
            Case "逗号" : separator = ","
            Case "空格" : separator = " "
            Case "TAB符" : separator = vbTab
            Case "分号" : separator = ";"
            Case "竖线" : separator = "|"
            Case "问号" : separator = "?"
            Case "等号" : separator = "="
            Case "自动", "定制", ""
                separator = If(text.Contains(vbTab), vbTab, If(text.Contains(","), ",", ";"))
            Case Else : separator = separatorName
        End Select
        For row As Integer = 0 To lines.Length - 1
            Dim fields() As String = lines(row).Split({separator}, StringSplitOptions.None)
            For column As Integer = 0 To fields.Length - 1
                CType(sheet.Cells(row + 1, column + 1), Excel.Range).Value = fields(column)
            Next
        Next
        If fileName <> "" Then
            Dim name As String = Path.GetFileNameWithoutExtension(fileName)
            sheet.Name = If(name.Length > 31, name.Substring(0, 31), name)
        End If
    End Sub
End Class
