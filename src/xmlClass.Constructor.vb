Imports System.Text.RegularExpressions

Partial Public Class xmlClass

    ''' <summary>Reads the parts of the workbook file that the zip holds.</summary>
    Public Sub New(ByVal zip As Ionic.Zip.ZipFile)
        ExcelZip = zip
    End Sub

    ''' <summary>
    ''' A cell text as the workbook file stores it: characters that XML can't carry are written as
    ''' _xHHHH_ (the hex code), so "_x000D_" is a carriage return.
    ''' </summary>
    Private Shared Function DecodeXmlText(ByVal text As String) As String
        Return Regex.Replace(text, "_x([0-9A-Fa-f]{4})_", Function(m) ChrW(Convert.ToInt32(m.Groups(1).Value, 16)).ToString())
    End Function
End Class
