' Helpers for an Excel add-in that keep a path setting, convert between column numbers and column
' letters, look up labels for numeric codes, derive a display scale from screen DPI, and set
' black-and-white printing. InitializeCachedText and ShowCachedText share ActivePath and the
' setting under resource key 329424. The first loads that setting and clears it, and the second
' writes ActivePath back, so the first must run before the second. The column functions are
' inverses for valid columns.
Imports EXCEL必备工具箱
Namespace Global.ExcelTools
Partial Friend Module ExcelHelper

    Public Sub InitializeCachedText()

        ' ActivePath is loaded here and stays in memory while the stored copy is cleared below.
        ActivePath = ReadSetting(ResourceStrings.StringTable.GetString(329424))

        If ActivePath <> "" Then
            WriteSetting(CStr(GetResourceString(329424)), "")
        End If

    End Sub
    Public Sub ShowCachedText()

        ' An empty ActivePath is never written, so a cleared setting stays cleared.
        If ActivePath = "" Then Exit Sub

        WriteSetting(ResourceStrings.StringTable.GetString(329424), ActivePath)

    End Sub

    ''' <summary>
    ''' Codes outside every range, such as below 1601 or 5590 to 5600, return an empty string.
    ''' </summary>
    Private Function GetLabelForCode(a As Integer) As String

        GetLabelForCode = ""

        If a >= 1601 And a < 1637 Then GetLabelForCode = ResourceStrings.StringTable.GetString(63134)
        If a >= 1637 And a < 1833 Then GetLabelForCode = ResourceStrings.StringTable.GetString(49628)
        If a >= 1833 And a < 2078 Then GetLabelForCode = ResourceStrings.StringTable.GetString(18436)
        If a >= 2078 And a < 2274 Then GetLabelForCode = ResourceStrings.StringTable.GetString(89536)
        If a >= 2274 And a < 2302 Then GetLabelForCode = ResourceStrings.StringTable.GetString(37540)
        If a >= 2302 And a < 2433 Then GetLabelForCode = CStr(GetResourceString(89572))
        If a >= 2433 And a < 2594 Then GetLabelForCode = ResourceStrings.StringTable.GetString(182792)
        If a >= 2594 And a < 2787 Then GetLabelForCode = ResourceStrings.StringTable.GetString(391166)
        If a >= 2787 And a < 3106 Then GetLabelForCode = ResourceStrings.StringTable.GetString(89578)
        If a >= 3106 And a < 3212 Then GetLabelForCode = CStr(GetResourceString(533268))
        If a >= 3212 And a < 3472 Then GetLabelForCode = ResourceStrings.StringTable.GetString(38162)
        If a >= 3472 And a < 3635 Then GetLabelForCode = ResourceStrings.StringTable.GetString(38150)
        If a >= 3635 And a < 3722 Then GetLabelForCode = ResourceStrings.StringTable.GetString(37534)
        If a >= 3722 And a < 3730 Then GetLabelForCode = ResourceStrings.StringTable.GetString(9802)
        If a >= 3730 And a < 3858 Then GetLabelForCode = ResourceStrings.StringTable.GetString(123282)
        If a >= 3858 And a < 4027 Then GetLabelForCode = ResourceStrings.StringTable.GetString(123288)
        If a >= 4027 And a < 4086 Then GetLabelForCode = ResourceStrings.StringTable.GetString(18430)
        If a >= 4086 And a < 4390 Then GetLabelForCode = CStr(GetResourceString(38156))
        If a >= 4390 And a < 4558 Then GetLabelForCode = ResourceStrings.StringTable.GetString(15922)
        If a >= 4558 And a < 4684 Then GetLabelForCode = CStr(GetResourceString(38168))
        If a >= 4684 And a < 4925 Then GetLabelForCode = CStr(GetResourceString(24922))
        If a >= 4925 And a < 5249 Then GetLabelForCode = ResourceStrings.StringTable.GetString(533280)
        ' Each earlier range is half-open and this one includes 5589, so no two ranges overlap and
        ' at most one assignment fires.
        If a >= 5249 And a <= 5589 Then GetLabelForCode = ResourceStrings.StringTable.GetString(182760)
        ' The first two digits pick a block of 94 characters in the resource string, and the last
        ' two digits pick the position inside it. For example, 5601 gives (56-56)*94+1 = 1 and
        ' 5701 gives 95. This needs a four-digit a.
        If a >= 5601 And a <= 8794 Then
            GetLabelForCode = Mid(CStr(GetResourceString(575140)), CInt((CDbl(Left(CStr(a), 2)) - 56) * 94 + CDbl(Right(CStr(a), 2))), 1)
        End If

    End Function
    ''' <summary>
    ''' Bijective base 26, where a remainder of 0 stands for Z. For example, 28 gives B with 1 left
    ''' over, which gives A, so the result is "AB". 26 gives "Z", and zero or a negative number
    ''' gives "".
    ''' </summary>
    Public Function ColumnNumberToLetters(a As Integer) As String '整数还原

        Dim i As Integer

        ColumnNumberToLetters = ""

        Try
            Do While a > 0
                i = a Mod 26
                If i = 0 Then i = 26
                ColumnNumberToLetters = Chr(i + 64) & ColumnNumberToLetters
                a = (a - i) / 26
            Loop
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Digits are read from the right with weights 1, 26, 676 and so on, so "ab" becomes "AB" = 2 +
    ''' 1*26 = 28. Numeric, empty or non-letter input gives 0.
    ''' </summary>
    Public Function ParseColumnIndex(ByVal a As String) As Integer

        Dim r As Integer, i As Integer, n As Integer, w As Integer

        Try
            If IsNumeric(a) Then
                ParseColumnIndex = 0
                Exit Function
            End If
            a = UCase(a)
            w = 1
            n = Len(a)
            Do While n >= 1
                i = Asc(Mid(a, n, 1))
                If i < 65 Or i > 90 Then
                    ParseColumnIndex = 0
                    Exit Function
                End If
                r = r + (i - 64) * w
                w = w * 26
                n = n - 1
            Loop
        Catch ex As Exception
        End Try

        ParseColumnIndex = r

    End Function

    Public Function GetZoomPercentage() As Integer

        GetZoomPercentage = 100

        Try
            ' If GetScreenDpi throws, the result stays at 100.
            GetZoomPercentage = GetScreenDpi(False)
            ' For example, 144 DPI gives 150. Any value of 96 or less counts as 100.
            If GetZoomPercentage > 96 Then GetZoomPercentage = GetZoomPercentage / 96 * 100 Else GetZoomPercentage = 100
        Catch ex As Exception
            MsgErr()
        End Try

    End Function

    Public Sub SetPrintBlackAndWhite(ByRef a As Microsoft.Office.Interop.Excel.Worksheet, Optional b As Boolean = True)

        Try
            ' Black-and-white printing is changed only when GetPrinterMode is positive, and any
            ' failure leaves the page setup as it was.
            If CInt(GetPrinterMode()) > 0 Then a.PageSetup.BlackAndWhite = b
        Catch ex As Exception
        End Try

    End Sub

End Module
End Namespace
