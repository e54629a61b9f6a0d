' Worksheet and array helpers for the Excel add-in. One turns a flat array into a one-column 2-D
' array. One rewrites sheet cells whose whole value matches a key from a fixed lookup table. One
' copies a per-row property from one worksheet to another, and one downloads a URL as UTF-8 text.
' Every routine catches its own exceptions and reports them through MsgErr instead of throwing.
Imports EXCEL必备工具箱
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.IO

Namespace Global.ExcelTools
    Partial Module ExcelHelper

        ''' <summary>
        ''' Builds an n-by-1 array, so three input items land in a(0,0), a(1,0) and a(2,0). A
        ''' Nothing input returns Nothing.
        ''' </summary>
        Public Function ToTwoDimensionalArray(ByRef 区域 As Object()) As Object(,)
            Dim a As Object(,) = Nothing
            Try
                If 区域 IsNot Nothing Then
                    ReDim a(区域.Count - 1, 0)
                    For i = 0 To 区域.Count - 1
                        a(i, 0) = 区域(i)
                    Next
                End If
            Catch ex As Exception
                MsgErr()
            End Try
            Return a
        End Function

        Public Function ReplaceSheetPlaceholders(ByRef sht As Excel.Worksheet) As Boolean
            Dim gd As Boolean = False
            Try
                ' gd holds the result of 取消屏幕更新 and is written back to ScreenUpdating when the
                ' method finishes.
                gd = 取消屏幕更新(ExcelApp)
                Dim sht_ As Excel.Worksheet = sht
                If sht_.ProtectContents Then
                    ' A protected sheet leaves the function before its result is assigned, so it
                    ' returns False.
                    Exit Function
                End If
                Dim rng As Excel.Range = Nothing
                Dim does As String = ""
                If gd Then
                    ExcelApp.ScreenUpdating = False
                End If
                ' Each key is a search text, and its value is what replaces a cell whose entire
                ' content equals that key.
                Dim _D As New Dictionary(Of String, String)
                _D(CStr(GetResourceString(582960))) = CStr(GetResourceString(360118))
                _D(ResourceStrings.StringTable.GetString(582986)) = CStr(GetResourceString(31706))
                _D(CStr(GetResourceString(583012))) = ResourceStrings.StringTable.GetString(39324)
                _D(ResourceStrings.StringTable.GetString(583038)) = ResourceStrings.StringTable.GetString(583064)
                _D(ResourceStrings.StringTable.GetString(583078)) = CStr(GetResourceString(360152))
                _D(ResourceStrings.StringTable.GetString(583104)) = ResourceStrings.StringTable.GetString(360166)
                _D(ResourceStrings.StringTable.GetString(583130)) = ResourceStrings.StringTable.GetString(39340)
                For Each i In _D.Keys
                    ' Find matches partially, but only cells whose whole value equals the key are
                    ' replaced further down.
                    rng = sht_.Cells.Find(i, , , XlLookAt.xlPart)
                    If rng IsNot Nothing Then
                        does = rng.Address
                        ' does holds the address that ends the search. When that cell is replaced
                        ' it no longer matches, so does is cleared and the next hit takes its
                        ' place. With A1 "k" and B2 "k x", A1 is replaced, B2 becomes the stop
                        ' address, and FindNext returning B2 again ends the loop.
                        Do
                            If does = "" Then does = rng.Address
                            If CStr(rng.Value) = i Then
                                rng.Value = _D(i)
                                If rng.Address = does Then does = ""
                            End If
                            rng = sht_.Cells.FindNext(rng)
                        Loop While rng IsNot Nothing AndAlso (does = "" OrElse rng.Address <> does)
                    End If
                Next
                ExcelApp.ScreenUpdating = gd
                sht_ = Nothing
            Catch ex As Exception
                If gd Then ExcelApp.ScreenUpdating = True
                MsgErr()
            End Try
            ' Reached after a normal run or a caught exception, so both return True.
            ReplaceSheetPlaceholders = True
        End Function

        Public Sub CopySheetRange(ByRef a As Object, ByRef b As Object)
            Try
                Dim rowh As Integer
                ' Exits unless both objects are worksheets and a boolean property read from b is
                ' false.
                If a.type <> XlSheetType.xlWorksheet Then Exit Sub
                If b.type <> XlSheetType.xlWorksheet Then Exit Sub
                If CBool(CallByName(b, ResourceStrings.StringTable.GetString(45514), CallType.Get)) Then Exit Sub
                ' For each row up to the count from 合并列的行数量(a), a property of a's row-indexed
                ' member is copied onto b's matching member only when the two values differ.
                For rowh = 1 To 合并列的行数量(a)
                    If CallByName(CallByName(b, CStr(GetResourceString(110238)), CallType.Get, rowh), CStr(GetResourceString(9766)), CallType.Get) <> CallByName(CallByName(a, ResourceStrings.StringTable.GetString(110238), CallType.Get, rowh), CStr(GetResourceString(9766)), CallType.Get) Then
                        CallByName(CallByName(b, CStr(GetResourceString(110238)), CallType.Get, rowh), ResourceStrings.StringTable.GetString(9766), CallType.Let, CallByName(CallByName(a, ResourceStrings.StringTable.GetString(110238), CallType.Get, rowh), ResourceStrings.StringTable.GetString(9766), CallType.Get))
                    End If
                Next
            Catch ex As Exception
                MsgErr()
            End Try
        End Sub

        Public Function DownloadText(ByVal url As String) As String
            Dim data As String = ""
            Try
                Dim client As New System.Net.WebClient
                Try
                    client.Headers.Add("Content-Type", "application/x-www-form-urlencoded")
                    ' The text is read as UTF-8 whatever the server declares. A failure shows
                    ' MsgErr and returns an empty string.
                    Dim MyData As Stream = client.OpenRead(url)
                    Using reader As New StreamReader(MyData, System.Text.Encoding.UTF8)
                        data = reader.ReadToEnd()
                    End Using
                    MyData = Nothing
                Finally
                    client.Dispose()
                End Try
            Catch ex As Exception
                MsgErr()
            End Try
            Return data
        End Function

    End Module
End Namespace
