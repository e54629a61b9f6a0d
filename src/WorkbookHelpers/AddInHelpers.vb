' Shared state and helpers for an Excel add-in: module-level fields hold the application object,
' task-pane references, flags and cached data that other parts of the add-in read and set.
' Task-pane event handlers and the pending-message pair persist settings through ReadRegistryValue
' and WriteRegistryValue, which both address one registry key named by a resource string. Range
' helpers convert between Excel ranges and comma-separated address lists, clip whole-row or
' whole-column selections to the used range, and subtract one range from another. String helpers
' split paths on the backslash and on the "$" separator, while Win32, WMI and wininet calls supply
' window, device, hardware and connection details.
Imports EXCEL必备工具箱
Imports Microsoft.Office.Core
Imports Excel = Microsoft.Office.Interop.Excel

Namespace Global.WorkbookHelpers
    Module AddInHelpers

        ''' <summary>
        ''' Win32 entry points take handles as Integer, and the string-taking ones use the ANSI
        ''' forms; GetKeyState is the only one exposed outside the module.
        ''' </summary>
        Private Declare Function SetForegroundWindow Lib "user32" (ByVal p0 As Integer) As Integer
        Private Declare Function FindWindowA Lib "user32" (ByVal p0 As String, ByVal p1 As String) As Integer
        Private Declare Function FindWindowExA Lib "user32" (ByVal p0 As Integer, ByVal p1 As Integer, ByVal p2 As String, ByVal p3 As String) As Integer
        Public Declare Function GetKeyState Lib "user32" (ByVal p0 As Integer) As Short

        Private Declare Function InternetGetConnectedStateExA Lib "wininet.dll" (ByRef p0 As Integer, ByVal p1 As String, ByVal p2 As Integer, ByVal p3 As Integer) As Integer

        Private Declare Function GetWindow Lib "user32" (ByVal p0 As Integer, ByVal p1 As Integer) As Integer
        Private Declare Function GetClassNameA Lib "user32" (ByVal p0 As Integer, ByVal p1 As String, ByVal p2 As Integer) As Integer
        Private Declare Function GetDC Lib "user32" (ByVal p0 As Integer) As Integer
        Private Declare Function GetDeviceCaps Lib "gdi32" (ByVal p0 As Integer, ByVal p1 As Integer) As Integer
        Private Declare Function ReleaseDC Lib "user32.dll" (ByVal p0 As Integer, ByVal p1 As Integer) As Integer

        Private Declare Function SetProcessDPIAware Lib "user32.dll" () As Boolean

        ''' <summary>
        ''' Module fields are initialized on first access to the module, so the add-in's Application
        ''' object must already be available by then; every helper here works through this one
        ''' instance.
        ''' </summary>
        Public _excelApp As Excel.Application = Globals.ThisAddIn.Application
        ''' <summary>
        ''' Val reads the leading number of the version string, so "16.0" gives 16.
        ''' </summary>
        Public ExcelVersion As Integer = CInt(Val(_excelApp.Version))
        Public WithEvents MenuCTCX As CommandBarButton
        Public StateCode As Integer = 101
        Public IsReady As Boolean = False
        Public SkipCheck As Boolean = False
        Public PendingMessage As String = ""
        Public IsSubscribed As Boolean = False
        Public IsLoaded As Boolean = False
        Public Config As ConfigStore
        Public IsInitialized As Boolean = False
        Public WindowTaskPanes As New Dictionary(Of Integer, Microsoft.Office.Tools.CustomTaskPane)  '多任务窗格的窗口变量
        Public _paneHost As PaneHost
        Public _recordSet As TextTriple
        Public _textPairs As TextPair()
        Public _taskPane As MyTaskPane
        Public _cachedValue As String = ""
        Public IsStopped As Boolean = False
        Public StatusText As String
        Public DisplayText As String
        ''' <summary>
        ''' Evaluated once, when the module initializes.
        ''' </summary>
        Public ConfigPath As String = ResourceStrings.GetString(374176)
        Public CachedObject As Object
        Public RowKeys() As String
        Public SheetNames() As String
        Public PreferenceFlag As Object = False
        ''' <summary>
        ''' Because this field is WithEvents, assigning a new pane moves the two handlers below onto
        ''' it, and the previous pane no longer raises them here.
        ''' </summary>
        Public WithEvents CurrentPane As Microsoft.Office.Tools.CustomTaskPane

        Private Sub CurrentPane_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CurrentPane.VisibleChanged
            ' While IsStopped is set, both the ribbon toggle and the saved setting are left alone,
            ' so showing or hiding the pane in that state changes neither.
            If IsStopped Then Exit Sub
            ' Keeps the ribbon check box DH in step with pane visibility, then stores a non-empty
            ' value when the pane is shown and an empty string when it is hidden, so the stored
            ' value mirrors the last visible state.
            Globals.Ribbons.MainRibbon.DH.Checked = CurrentPane.Visible
            If Globals.Ribbons.MainRibbon.DH.Checked Then
                WriteRegistryValue(ResourceStrings.GetString(304896), ResourceStrings.GetString(13002))
            Else
                WriteRegistryValue(ResourceStrings.GetString(304896), "")
            End If
        End Sub

        Private Sub CurrentPane_DockPositionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CurrentPane.DockPositionChanged
            ' The dock position is saved as its enum number in text form.
            WriteRegistryValue(ResourceStrings.GetString(306868), CStr(CurrentPane.DockPosition))
            ' Top and bottom docking size the pane by height, and every other position sizes it by
            ' width; both go to the same registry value, so that value holds the size along
            ' whichever dimension the current dock position uses.
            If CurrentPane.DockPosition = MsoCTPDockPosition.msoCTPDockPositionBottom Or CurrentPane.DockPosition = MsoCTPDockPosition.msoCTPDockPositionTop Then
                ' Sizes of 10 or less are not saved, so a collapsed pane does not replace the last
                ' usable size.
                If CurrentPane.Height > 10 Then
                    WriteRegistryValue(ResourceStrings.GetString(235288), CStr(CurrentPane.Height))
                End If
            Else
                If CurrentPane.Width > 10 Then
                    WriteRegistryValue(ResourceStrings.GetString(235288), CStr(CurrentPane.Width))
                End If
            End If
        End Sub

        Private Function GetWindowClassName(ByVal hwnd As Integer) As String
            Dim length As Long
            ' The API fills this 256-space buffer and returns the number of characters copied, so
            ' Left drops the unused padding; a failed call returns 0 and yields an empty string.
            Dim className As String = Space(256)
            length = GetClassNameA(hwnd, className, 256)
            Return Left(className, CInt(length))
        End Function

        Public Function ReadRegistryValue(ByVal name As String) As String
            ' The "" default is returned when the value name is absent from the key.
            Return CStr(My.Computer.Registry.GetValue(ResourceStrings.GetString(374354), name, ""))
        End Function

        Public Sub WriteRegistryValue(ByVal name As String, ByVal value As String)
            ' Creates the value if it is missing; the data is always stored as a string.
            My.Computer.Registry.SetValue(ResourceStrings.GetString(374354), name, value)
        End Sub

        Private Sub SaveOfficeSetting(ByVal key As String, ByVal val As Integer)
            ' An Integer value is written as a DWORD under the per-version Office key, so version
            ' "16.0" writes under ...\Office\16.0\.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Office\" & _excelApp.Version & "\", key, val)
        End Sub
        Public Function IsInternetConnected(Optional host As String = "", Optional port As String = "") As Boolean
            Dim flags As Integer, connectionName As String = Space(512)
            ' The API's nonzero result becomes True on conversion to Boolean; the flags and
            ' connection name it fills are not returned.
            IsInternetConnected = InternetGetConnectedStateExA(flags, connectionName, 512, 0)
        End Function
        Public Function GetHardwareId() As String
            Try
                Dim Search As Management.ManagementObjectSearcher
                Search = New Management.ManagementObjectSearcher("select * from Win32_processor")
                Dim Moi As Management.ManagementObject
                Dim str As String = ""
                For Each Moi In Search.Get
                    ' Each processor contributes the label plus its ID, so a machine with two
                    ' processors yields two concatenated entries.
                    str &= "CCG 序列号:" & Moi("ProcessorID").ToString().Trim()
                Next
                ' Removes every space, including the one inside the label, so the result contains
                ' no spaces at all.
                Return Replace(Trim(str), " ", "")
            Catch ex As Exception
                Return ""
            End Try
        End Function
        Private Function GetDiskSerialNumber() As String  '提取硬盘序列号
            Try
                Dim Search As Management.ManagementObjectSearcher
                Search = New Management.ManagementObjectSearcher("select * from Win32_DiskDrive")
                Dim moi As Management.ManagementObject
                Dim str As String = ""
                For Each moi In Search.Get
                    ' Each drive overwrites str, so the result is the serial of the last drive WMI
                    ' enumerates.
                    str = moi("SerialNumber").ToString.Trim
                Next
                Return str
            Catch
                Return ""
            End Try
        End Function

        Private Sub ExecuteExcelCommand()
            Dim ControlItem As CommandBarControl
            ' Nothing runs while SkipCheck is set.
            If Not SkipCheck Then
                ' Escape is sent first to leave cell editing before the built-in command-bar
                ' control with ID 3627 is looked up and run as if clicked.
                _excelApp.SendKeys("{ESC}")
                ControlItem = _excelApp.CommandBars.FindControl(, 3627)
                ControlItem.Execute()
            End If
        End Sub

        Public Function GetCellComment(ByRef cell As Excel.Range) As String
            Try
                ' A cell without a comment has Comment = Nothing, so Text() throws and the Catch
                ' returns "".
                GetCellComment = cell.Comment.Text()
            Catch ex As Exception
                GetCellComment = ""
                Exit Function
            End Try
        End Function
        Public Function GetRangeText(ByVal target As Excel.Range) As String
            If target Is Nothing Then
                GetRangeText = ""
                Exit Function
            End If
            Try
                Dim str As String = "", i As Integer
                For i = 1 To target.Areas.Count
                    ' Address(False, False) gives relative addresses without "$"; areas A1:B2 and
                    ' D4, for example, build "A1:B2,D4,".
                    str &= target.Areas.Item(i).Address(False, False) & ","
                Next i
                ' Drops the trailing comma; BuildRange turns this format back into a range.
                GetRangeText = Left(str, Len(str) - 1)
            Catch ex As Exception
                GetRangeText = ""
                MsgBox(ex.Message)
                Exit Function
            End Try
        End Function

        Public Function BuildRange(ByVal sheet As Excel.Worksheet, ByVal addressList As String) As Excel.Range

            Try
                Dim remaining As String
                Dim tmp As Excel.Range
                ' A blank or space-only list gives Nothing, not an empty range.
                If Trim(addressList) = "" Then
                    BuildRange = Nothing
                    Exit Function
                End If
                ' The appended comma lets every item, including the last, be cut at the next
                ' comma: "A1:B2,D4" becomes "A1:B2,D4,", the first item is A1:B2, and remaining
                ' becomes "D4,".
                remaining = addressList & ","
                tmp = sheet.Range(Left(remaining, InStr(remaining, ",") - 1))
                remaining = Right(remaining, Len(remaining) - InStr(remaining, ","))
                ' Each pass unions the next address and cuts it off, and the loop ends once
                ' remaining is "".
                Do While Len(remaining) > 0
                    tmp = _excelApp.Union(tmp, sheet.Range(Left(remaining, InStr(remaining, ",") - 1)))
                    remaining = Right(remaining, Len(remaining) - InStr(remaining, ","))
                Loop
                BuildRange = tmp
            Catch ex As Exception
                BuildRange = Nothing
                MsgBox(ex.Message)
                Exit Function
            End Try
        End Function

        Public Function ResolvePath(ByVal basePath As String, ByVal suffix As String) As String
            Dim position As Integer
            Try
                Dim tail As String, head As String
                head = ""
                tail = suffix
                ' One leading "$" is dropped from suffix so the joined result has a single
                ' separator.
                If Left(tail, 1) = "$" Then
                    tail = Right(tail, Len(tail) - 1)
                End If
                ' Scans backwards for the last "$", and head keeps everything before it.
                For position = Len(basePath) To 1 Step -1
                    If Mid(basePath, position, 1) = "$" Then
                        head = Left(basePath, position - 1)
                        Exit For
                    End If
                Next position
                ' If no "$" is found, or the only one is the first character, head stays empty and
                ' the whole basePath is kept. For example, "a$b$c" with "$x" gives "a$b$x", "abc"
                ' with "x" gives "abc$x", and "$abc" with "x" gives "$abc$x".
                If head = "" Then
                    head = basePath
                End If
                ResolvePath = head & "$" & tail
            Catch ex As Exception
                ResolvePath = ""
                MsgBox(ex.Message)
                Exit Function
            End Try
        End Function
        Public Function GetDirectoryName(fullPath As String) As String

            GetDirectoryName = ""
            Dim position As Integer
            Try
                ' Empty input, or a path without a backslash, returns "".
                If Len(fullPath) = 0 Or InStr(fullPath, "\") = 0 Then Exit Function
                position = Len(fullPath)
                Do Until position < 1
                    ' Walks back to the last backslash and keeps it, so "C:\a\b.xls" gives
                    ' "C:\a\".
                    If Mid(fullPath, position, 1) = "\" Then
                        GetDirectoryName = Left(fullPath, position)
                        Exit Function
                    End If
                    position = position - 1
                Loop
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End Function

        Public Function NormalizeFilePath(ByVal fileName As String) As String
            Dim upperName As String
            Dim matched As String
            ' Comparisons use the upper-cased copy, but a match returns fileName in its original
            ' case.
            upperName = fileName.ToUpper
            matched = ""
            Try
                ' A file name that starts with "X$" after the last backslash is always rejected.
                If Left(GetFileNameFromPath(upperName), 2) = "X$" Then
                    NormalizeFilePath = ""
                    Exit Function
                End If
                ' With SkipCheck set, names ending in ".JK" are accepted as well.
                If SkipCheck Then
                    ' "JK_P" must be the last four characters or the four before the final one, so
                    ' "BOOK.JK_P" and "BOOK.JK_P1" match while "BOOK.JK_P12" does not.
                    If Right(upperName, 3) = ".JK" Or Right(upperName, 4) = "JK_P" Or Left(Right(upperName, 5), 4) = "JK_P" Then matched = fileName
                Else
                    If Right(upperName, 4) = "JK_P" Or Left(Right(upperName, 5), 4) = "JK_P" Then matched = fileName
                End If
            Catch ex As Exception
            End Try
            ' Anything not matched, or any exception, returns "".
            NormalizeFilePath = matched
        End Function

        Public Function GetLastSegment(fullPath As String, Optional includeSeparator As Boolean = True) As String
            Dim position As Integer, offset As Integer
            ' Starts from the text after the last backslash, or from the whole string if there is
            ' none.
            GetLastSegment = fullPath
            position = InStrRev(GetLastSegment, "\")
            If position > 0 Then
                GetLastSegment = Right(GetLastSegment, Len(GetLastSegment) - position)
            End If
            ' Uses the first "$" of that name, and includeSeparator keeps the "$" in the result.
            ' For example, "C:\d\a$b$c" becomes "a$b$c" and then "$b$c", or "b$c" without the
            ' separator; a name with no "$" comes back unchanged.
            position = InStr(GetLastSegment, "$")
            offset = CInt(IIf(includeSeparator = True, 1, 0))
            If position > 0 Then
                GetLastSegment = Right(GetLastSegment, Len(GetLastSegment) - position + offset)
            End If
        End Function
        Public Function GetFileNameFromPath(fullPath As String) As String
            ' With no backslash InStrRev returns 0, so the whole string is returned.
            GetFileNameFromPath = Right(fullPath, Len(fullPath) - InStrRev(fullPath, "\"))
        End Function

        Public Function GetSelectedRange(Optional ByVal sheet As Excel.Worksheet = Nothing) As Excel.Range
            Dim selected As Excel.Range, area As Excel.Range
            Dim index As Integer, firstColumn As Integer, firstRow As Integer, lastRow As Integer, lastColumn As Integer, areaCount As Integer
            Dim result As Excel.Range = Nothing
            Try
                With _excelApp
                    ' A selection whose type name differs from the resource string gives Nothing.
                    If TypeName(.Selection) <> ResourceStrings.GetString(1222) Then
                        GetSelectedRange = Nothing
                        Exit Function
                    End If
                    selected = CType(.Selection, Excel.Range)
                    ' Without a sheet argument, the active sheet's used range is used for
                    ' clipping.
                    If sheet Is Nothing Then
                        sheet = CType(.ActiveSheet, Excel.Worksheet)
                    End If
                    areaCount = selected.Areas.Count
                    For index = 1 To areaCount
                        firstRow = 0
                        lastRow = 0
                        firstColumn = 0
                        lastColumn = 0
                        area = selected.Areas(index)
                        ' An area spanning every row of the sheet is clipped to the used range's
                        ' rows, running from its starting index to that index plus row count minus
                        ' one. A used range starting at 5 with 16 rows, for example, gives rows 5
                        ' to 20.
                        If area.Rows.Count = sheet.Rows.Count Then
                            firstRow = CInt(CallByName(sheet.UsedRange.Cells(1), ResourceStrings.GetString(1288), CallType.Get))
                            lastRow = firstRow + sheet.UsedRange.Rows.Count - 1
                        End If
                        ' Likewise, an area spanning every column keeps only the used range's
                        ' columns, so an entire-sheet selection is clipped both ways.
                        If area.Columns.Count = sheet.Columns.Count Then
                            firstColumn = CInt(CallByName(sheet.UsedRange.Cells(1), ResourceStrings.GetString(20832), CallType.Get))
                            lastColumn = firstColumn + sheet.UsedRange.Columns.Count - 1
                        End If
                        ' Bounds still at 0 come from the area itself, so ordinary areas pass
                        ' through unchanged.
                        If firstRow = 0 Then
                            firstRow = CInt(CallByName(area.Cells(1), ResourceStrings.GetString(1288), CallType.Get))
                        End If
                        If firstColumn = 0 Then
                            firstColumn = CInt(CallByName(area.Cells(1), ResourceStrings.GetString(20832), CallType.Get))
                        End If
                        If lastRow = 0 Then
                            lastRow = firstRow + area.Rows.Count - 1
                        End If
                        If lastColumn = 0 Then
                            lastColumn = firstColumn + area.Columns.Count - 1
                        End If
                        ' Clipped areas are unioned into one multi-area range built with the
                        ' application's Cells, which refer to the active sheet.
                        If result Is Nothing Then
                            result = .Range(.Cells(firstRow, firstColumn), .Cells(lastRow, lastColumn))
                        Else
                            result = .Union(result, .Range(.Cells(firstRow, firstColumn), .Cells(lastRow, lastColumn)))
                        End If
                    Next index
                End With
                GetSelectedRange = result
            Catch ex As Exception
                GetSelectedRange = Nothing
                MsgBox(ex.Message, MsgBoxStyle.Information, ResourceStrings.GetString(1270))
            End Try
        End Function

        ''' <summary>
        ''' Computes the cells of source that lie outside excluded, with both ranges on the same
        ''' sheet.
        ''' </summary>
        Public Function CombineRanges(ByVal source As Excel.Range, ByVal excluded As Excel.Range) As Excel.Range
            Dim sheet As Excel.Worksheet
            Dim complement As Excel.Range, above As Excel.Range, below As Excel.Range, leftPart As Excel.Range, rightPart As Excel.Range, remaining As Excel.Range
            Dim index As Integer, lastSheetRow As Integer, lastSheetColumn As Integer, areaCount As Integer
            Dim lastRow As Integer, lastColumn As Integer, rowNumber As Integer, columnNumber As Integer
            CombineRanges = Nothing
            ' If either range is Nothing, source is returned unchanged.
            If excluded Is Nothing OrElse source Is Nothing Then
                CombineRanges = source
                Exit Function
            End If
            ' The result is Nothing when the parents differ in a resource-named property, and also
            ' when the two addresses are identical.
            If CallByName(source.Parent, ResourceStrings.GetString(4930), CallType.Get) <> CallByName(excluded.Parent, ResourceStrings.GetString(4930), CallType.Get) Then Exit Function
            If source.Address = excluded.Address Then Exit Function
            sheet = CType(excluded.Parent, Excel.Worksheet)
            remaining = Nothing
            With _excelApp
                If excluded Is Nothing Then
                    If source Is Nothing Then
                        CombineRanges = Nothing
                    Else
                        CombineRanges = source
                    End If
                    Exit Function
                End If
                lastSheetRow = sheet.Cells.Rows.Count
                lastSheetColumn = sheet.Cells.Columns.Count
                areaCount = excluded.Areas.Count
                ' For each excluded area, the complement is built from whole rows above and below
                ' it and whole columns left and right of it, which together cover every cell
                ' outside the rectangle. For area B2:C3 these are row 1, rows 4 to the last,
                ' column A, and columns D to the last.
                For index = 1 To areaCount
                    ' The area's last row and last column are its first index plus its count minus
                    ' one.
                    lastRow = CInt(excluded.Areas(index).Rows.Count + CallByName(excluded.Areas(index).Cells(1), ResourceStrings.GetString(1288), CallType.Get) - 1)
                    lastColumn = CInt(excluded.Areas(index).Columns.Count + CallByName(excluded.Areas(index).Cells(1), ResourceStrings.GetString(20832), CallType.Get) - 1)
                    complement = Nothing
                    above = Nothing
                    below = Nothing
                    leftPart = Nothing
                    rightPart = Nothing
                    rowNumber = CInt(CallByName(excluded.Areas(index).Cells(1), ResourceStrings.GetString(1288), CallType.Get))
                    ' Pieces at the sheet edge are skipped, so an area starting at row 1 has no
                    ' part above it.
                    If rowNumber > 1 Then
                        above = CType(sheet.Rows(ResourceStrings.GetString(62420) & CStr(rowNumber - 1)), Excel.Range)
                    End If
                    rowNumber = lastRow
                    If rowNumber < lastSheetRow Then
                        below = CType(sheet.Rows(CStr(rowNumber + 1) & ResourceStrings.GetString(258) & CStr(lastSheetRow)), Excel.Range)
                    End If
                    columnNumber = CInt(CallByName(excluded.Areas(index).Cells(1), ResourceStrings.GetString(20832), CallType.Get))
                    If columnNumber > 1 Then
                        leftPart = sheet.Range(sheet.Cells(1, 1), sheet.Cells(1, columnNumber - 1)).EntireColumn
                    End If
                    columnNumber = lastColumn
                    If columnNumber < lastSheetColumn Then
                        rightPart = sheet.Range(sheet.Cells(1, columnNumber + 1), sheet.Cells(1, lastSheetColumn)).EntireColumn
                    End If
                    If above IsNot Nothing Then
                        complement = above
                    End If
                    If below IsNot Nothing Then
                        If complement IsNot Nothing Then
                            complement = .Union(complement, below)
                        Else
                            complement = below
                        End If
                    End If
                    If leftPart IsNot Nothing Then
                        If complement IsNot Nothing Then
                            complement = .Union(complement, leftPart)
                        Else
                            complement = leftPart
                        End If
                    End If
                    If rightPart IsNot Nothing Then
                        If complement IsNot Nothing Then
                            complement = .Union(complement, rightPart)
                        Else
                            complement = rightPart
                        End If
                    End If
                    ' An area covering the whole sheet has no complement, so it is skipped and
                    ' remaining is left unchanged.
                    If complement IsNot Nothing Then
                        If remaining Is Nothing Then
                            remaining = complement
                        Else
                            ' Intersecting the per-area complements leaves only the cells outside
                            ' every excluded area; Application.Intersect returns Nothing when the
                            ' ranges share no cell.
                            remaining = .Intersect(remaining, complement)
                        End If
                    End If
                Next index
                ' When nothing remains, or source has no cell outside excluded, the result is
                ' Nothing.
                If remaining IsNot Nothing Then
                    If source IsNot Nothing Then
                        CombineRanges = .Intersect(source, remaining)
                    End If
                End If
            End With
        End Function

        Public Sub LoadPendingMessage()
            ' The message is read from the registry and cleared at once, so only one load sees it.
            PendingMessage = ReadRegistryValue(ResourceStrings.GetString(218754))
            If PendingMessage <> "" Then
                WriteRegistryValue(ResourceStrings.GetString(218754), "")
            End If
        End Sub

        Public Sub SavePendingMessage()
            ' The message is written back only when non-empty, so an empty message never clears a
            ' stored one.
            If PendingMessage <> "" Then
                WriteRegistryValue(ResourceStrings.GetString(218754), PendingMessage)
            End If
        End Sub

        ''' <summary>
        ''' Maps a number to a one-character string: sorted half-open bands from 1601 to 5589 each
        ''' select one resource string, and numbers from 5601 to 8794 index into a long lookup
        ''' string.
        ''' </summary>
        Private Function GetPinyinInitial(ByVal code As Integer) As String
            Dim letter As String
            letter = ""
            If code >= 1601 And code < 1637 Then letter = ResourceStrings.GetString(5442)
            If code >= 1637 And code < 1833 Then letter = ResourceStrings.GetString(5476)
            If code >= 1833 And code < 2078 Then letter = ResourceStrings.GetString(20682)
            If code >= 2078 And code < 2274 Then letter = ResourceStrings.GetString(20688)
            If code >= 2274 And code < 2302 Then letter = ResourceStrings.GetString(203564)
            If code >= 2302 And code < 2433 Then letter = ResourceStrings.GetString(79208)
            If code >= 2433 And code < 2594 Then letter = ResourceStrings.GetString(79240)
            If code >= 2594 And code < 2787 Then letter = ResourceStrings.GetString(247752)
            If code >= 2787 And code < 3106 Then letter = ResourceStrings.GetString(281438)
            If code >= 3106 And code < 3212 Then letter = ResourceStrings.GetString(281444)
            If code >= 3212 And code < 3472 Then letter = ResourceStrings.GetString(20676)
            If code >= 3472 And code < 3635 Then letter = ResourceStrings.GetString(20694)
            If code >= 3635 And code < 3722 Then letter = ResourceStrings.GetString(79142)
            If code >= 3722 And code < 3730 Then letter = ResourceStrings.GetString(265340)
            If code >= 3730 And code < 3858 Then letter = ResourceStrings.GetString(34048)
            If code >= 3858 And code < 4027 Then letter = ResourceStrings.GetString(34054)
            If code >= 4027 And code < 4086 Then letter = ResourceStrings.GetString(281450)
            If code >= 4086 And code < 4390 Then letter = ResourceStrings.GetString(281456)
            If code >= 4390 And code < 4558 Then letter = ResourceStrings.GetString(79172)
            If code >= 4558 And code < 4684 Then letter = ResourceStrings.GetString(281468)
            If code >= 4684 And code < 4925 Then letter = ResourceStrings.GetString(20640)
            If code >= 4925 And code < 5249 Then letter = ResourceStrings.GetString(281474)
            ' This band includes 5589, while 5590 to 5600, numbers below 1601 and numbers above
            ' 8794 give "".
            If code >= 5249 And code <= 5589 Then letter = ResourceStrings.GetString(79190)
            If code >= 5601 And code <= 8794 Then
                ' The position is (first two digits − 56) × 94 + last two digits, so 5601 reads
                ' character 1 and 5702 reads character 96; positions past the end of the string
                ' give "".
                letter = Mid(ResourceStrings.GetString(377128), CInt((CDbl(Left(CStr(code), 2)) - 56) * 94 + CDbl(Right(CStr(code), 2))), 1)
            End If
            GetPinyinInitial = letter
        End Function

        ''' <summary>
        ''' A record of three strings; the module field _recordSet holds one, and _textPairs holds
        ''' an array of the two-string TextPair below.
        ''' </summary>
        Public Structure TextTriple
            Public FirstText As String
            Public SecondText As String
            Public ThirdText As String
        End Structure

        Public Structure TextPair
            Public First As String
            Public Second As String
        End Structure

    End Module
End Namespace
