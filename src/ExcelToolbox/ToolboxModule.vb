' Shared state and helpers for an Excel add-in. Module fields hold the Excel application, the
' custom task pane, settings records and run flags, and the functions build on them. Some turn
' multi-area ranges into address strings and back. Others split and rebuild path strings, subtract
' one range from another, save pane visibility, dock position and size, and read machine
' identifiers through WMI. All registry reads and writes for the pane and cached values go through
' ReadRegistryValue and WriteRegistryValue, which share one key path from StringResolver. The long
' run of Friend members at the end are thin wrappers: they cast Object arguments to the real type
' and forward to a library call or to another member, so callers can pass untyped values.
Imports EXCEL必备工具箱
Imports Microsoft.Office.Tools
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.CompilerServices
Imports Microsoft.VisualBasic.Devices
Imports Microsoft.VisualBasic.MyServices
Imports System.Data.OleDb
Imports System.IO
Imports System.Management
Imports System.Net
Imports System.Net.Mail
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.Drawing
Namespace Global.ExcelToolbox
Partial Module ToolboxModule

    ''' <summary>
    ''' A value type, so assigning PrimaryRecord to SecondaryRecord copies the three strings instead
    ''' of sharing one record.
    ''' </summary>
    Public Structure SettingRecord
        Public FirstText As String
        Public SecondText As String
        Public ThirdText As String
    End Structure

    ''' <summary>
    ''' Captured once, by the module's shared initializer, the first time ToolboxModule is touched.
    ''' A later change to AddInHost.ThisAddIn is not seen here, and every helper below that uses
    ''' ExcelApp works against this captured instance.
    ''' </summary>
    Public ExcelApp As Excel.Application = AddInHost.ThisAddIn.Application
    Public WithEvents MenuCTCX As CommandBarButton
    ''' <summary>
    ''' Win32 key-state query; the high bit of the returned Int16 is set while the key is down, so a
    ''' negative result means pressed.
    ''' </summary>
    Public Declare Function GetKeyState Lib "User32" (ByVal virtualKey As Int32) As Int16
    ''' <summary>
    ''' The ANSI entry point is used with a ByRef String, so the caller must pass a buffer already
    ''' sized to nameLength characters; IsInternetConnected does this with 512 spaces.
    ''' </summary>
    Private Declare Function InternetGetConnectedStateEx Lib "wininet.dll" Alias "InternetGetConnectedStateExA" (ByRef flags As Int32, ByRef connectionName As String, ByVal nameLength As Int32, ByVal reserved As Int32) As Int32
    Public RunCount As Integer = 0
    Public IsStarted As Boolean = False
    ''' <summary>
    ''' When True, RunMacroShortcut returns at once without sending keys or running the command.
    ''' </summary>
    Public SkipKeyMacro As Boolean = False
    ''' <summary>
    ''' Filled by LoadCachedValue and written back by LogLastRegistryValue; it stays empty until
    ''' LoadCachedValue runs.
    ''' </summary>
    Public CachedValue As String = ""
    Public IsUpdateChecked As Boolean = False, IsTrialExpired As Boolean = False
    Public SettingsHolder As RangeTooltipHolder
    Public IsUserCanceled As Boolean = False
    Public ToolboxSettings As ToolSettings

    Public PrimaryRecord As SettingRecord
    Public SecondaryRecord As SettingRecord

    ''' <summary>
    ''' A plain value pair; RecordList holds copies, so changing an element read out of the array
    ''' does not change the stored one.
    ''' </summary>
    Public Structure KeyValueItem
        Public ItemKey As String
        Public ItemValue As String
    End Structure

    ''' <summary>
    ''' Declared without bounds, so it is Nothing until some code sizes it with ReDim.
    ''' </summary>
    Public RecordList() As KeyValueItem
    ''' <summary>
    ''' Created empty when the module initializes; keys are integers chosen by the callers that add
    ''' panes.
    ''' </summary>
    Public PanesById As New Dictionary(Of Integer, CustomTaskPane)
    ''' <summary>
    ''' Because the field is WithEvents, the two Handles MyPane subs below are attached to whatever
    ''' pane is assigned here and move with it on reassignment.
    ''' </summary>
    Public WithEvents MyPane As CustomTaskPane
    Public TaskPaneHost As MyTaskPane
    ''' <summary>
    ''' While IsBusy is True, MyPane_VisibleChanged neither syncs the ribbon toggle nor writes the
    ''' registry, so code can show or hide the pane without those side effects.
    ''' </summary>
    Public StatusText As String = "", IsBusy As Boolean = False, LastMessage As String
    Public ConfigPath As String
    ''' <summary>
    ''' Resolved once at module initialization, not on each read.
    ''' </summary>
    Public ConfigValue As String = StringResolver.GetString(317226)
    Public PendingValue As Object
    Public SelectedNames() As String, SourceNames() As String

    ''' <summary>
    ''' Keeps the ribbon's DH toggle equal to the pane's visibility, then saves the state: a
    ''' resolved marker value while visible and an empty string while hidden, both under the same
    ''' value name.
    ''' </summary>
    Private Sub MyPane_VisibleChanged(sender As Object, e As EventArgs) Handles MyPane.VisibleChanged
        If IsBusy = False Then
            AddInHost.GetRibbonHost().MainRibbon.DH.Checked = MyPane.Visible
            If AddInHost.GetRibbonHost().MainRibbon.DH.Checked Then
                WriteRegistryValue(StringResolver.GetString(256714), StringResolver.GetString(6640))
            Else
                WriteRegistryValue(StringResolver.GetString(256714), "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the dock position as its numeric enum value, then saves one size under a shared value
    ''' name: height when docked top or bottom, width for every other position.
    ''' </summary>
    Private Sub MyPane_DockPositionChanged(sender As Object, e As EventArgs) Handles MyPane.DockPositionChanged
        WriteRegistryValue(StringResolver.GetString(259510), CStr(MyPane.DockPosition))
        If MyPane.DockPosition = MsoCTPDockPosition.msoCTPDockPositionBottom Or MyPane.DockPosition = MsoCTPDockPosition.msoCTPDockPositionTop Then
            ' Sizes of 10 or less are not written, so a collapsed pane leaves the last larger
            ' saved size in place.
            If MyPane.Height > 10 Then
                WriteRegistryValue(StringResolver.GetString(189932), CStr(MyPane.Height))
            End If
        ElseIf MyPane.Width > 10 Then
            WriteRegistryValue(StringResolver.GetString(189932), CStr(MyPane.Width))
        End If
    End Sub

    ''' <summary>
    ''' Reads from the fixed key path resolved by StringResolver. A missing value yields "", but
    ''' Registry.GetValue gives Nothing when the key itself is missing, so callers may see Nothing
    ''' as well as "".
    ''' </summary>
    Function ReadRegistryValue(name As String) As String
        Return My.Computer.Registry.GetValue(StringResolver.GetString(317404), name, "")
    End Function

    ''' <summary>
    ''' Always writes to the same key path as ReadRegistryValue, so every name written here can be
    ''' read back there.
    ''' </summary>
    Sub WriteRegistryValue(name As String, value As String)
        My.Computer.Registry.SetValue(StringResolver.GetString(317404), name, value)
    End Sub

    ''' <summary>
    ''' A cell without a comment makes range.Comment Nothing, and the resulting exception is caught,
    ''' so the caller gets "" instead of an error.
    ''' </summary>
    Function GetRangeComment(ByRef range As Excel.Range) As String
        Try
            GetRangeComment = range.Comment.Text
        Catch ex As Exception
            GetRangeComment = ""
        End Try
    End Function

    ''' <summary>
    ''' Builds one string from all areas of a possibly non-contiguous range. FindRange reads this
    ''' format back on a worksheet.
    ''' </summary>
    Function GetRangeAddress(range As Excel.Range) As String
        If range Is Nothing Then GetRangeAddress = "" : Exit Function
        Dim index As Integer
        Try
            Dim address As String = ""
            ' Each area's address is relative (no $ signs) and is followed by the resolved
            ' separator. For areas A1:B2 and D4 the loop gives "A1:B2", separator, "D4",
            ' separator.
            Dim count As Integer = range.Areas.Count
            For index = 1 To count
                address = address & range.Areas.Item(index).Address(False, False) & StringResolver.GetString(14022)
            Next
            ' Removes only the final character, which drops the trailing separator when that
            ' separator is one character long.
            GetRangeAddress = Left(address, Len(address) - 1)
        Catch ex As Exception
            GetRangeAddress = ""
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' The inverse of GetRangeAddress: splits a separator-joined address list and unions each piece
    ''' on the given sheet. Empty or all-space text gives Nothing. An address the sheet rejects
    ''' shows the error text in a message box and also gives Nothing.
    ''' </summary>
    Function FindRange(sheet As Excel.Worksheet, addressText As String) As Excel.Range
        Dim result As Excel.Range = Nothing, rest As String
        Try
            If Trim(addressText) = "" Then
                FindRange = Nothing
            Else
                ' Appending one separator means every piece, including the last, ends in a
                ' separator, so a single InStr per piece finds its end.
                rest = addressText & StringResolver.GetString(14022)
                result = sheet.Range(Left(rest, InStr(rest, StringResolver.GetString(14022)) - 1))
                ' Drops the first piece and its separator. For "A1:B2" + sep + "D4" + sep, rest
                ' becomes "D4" + sep, the loop unions D4, and rest ends empty.
                rest = Right(rest, Len(rest) - InStr(rest, StringResolver.GetString(14022)))
                Do While Len(rest) > 0
                    result = ExcelApp.Union(result, sheet.Range(Left(rest, InStr(rest, StringResolver.GetString(14022)) - 1)))
                    rest = Right(rest, Len(rest) - InStr(rest, StringResolver.GetString(14022)))
                Loop
                FindRange = result
            End If
        Catch ex As Exception
            FindRange = Nothing
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Replaces the last segment of path with segment. It finds the last separator in path, keeps
    ''' everything before it, removes one leading separator from segment, and joins the two with a
    ''' single separator. With sep standing for the separator, "a sep b" plus "c" gives "a sep c".
    ''' </summary>
    Function TrimTrailingSegment(path As String, segment As String) As String
        Dim index As Integer
        Try
            Dim head As String = ""
            Dim tail As String = segment
            ' Without this, a segment that already starts with the separator would produce a
            ' doubled separator in the result.
            If Left(tail, 1) = StringResolver.GetString(6618) Then tail = Right(tail, Len(tail) - 1)
            For index = Len(path) To 1 Step -1
                If Mid(path, index, 1) = StringResolver.GetString(6618) Then
                    head = Left(path, index - 1)
                    Exit For
                End If
            Next
            ' When path has no separator, or only one at position 1, head ends up empty and is
            ' reset to the whole path, so segment is appended instead of replacing anything.
            If head = "" Then head = path
            TrimTrailingSegment = head + StringResolver.GetString(6618) + tail
        Catch ex As Exception
            TrimTrailingSegment = ""
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Despite its name, returns the leading part of path up to and including its last separator.
    ''' An empty path, or one without the separator, gives "". It pairs with
    ''' GetTextAfterLastSeparator, which returns the remaining tail.
    ''' </summary>
    Function GetFileName(path As String) As String
        Dim index As Integer
        GetFileName = ""
        Try
            ' Or evaluates both sides, which is harmless here because InStr on an empty string
            ' simply returns 0.
            If Len(path) = 0 Or InStr(path, StringResolver.GetString(2734)) = 0 Then Exit Function
            index = Len(path)
            Do While index >= 1
                ' Scanning from the end means the first match is the last separator. Left(path,
                ' index) keeps that separator in the result.
                If Mid(path, index, 1) = StringResolver.GetString(2734) Then GetFileName = Left(path, index) : Exit Function
                index = index - 1
            Loop
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns the part after the last separator; with no separator, InStrRev returns 0 and the
    ''' whole path is returned unchanged.
    ''' </summary>
    Function GetTextAfterLastSeparator(path As String) As String
        GetTextAfterLastSeparator = path
        Dim position As Integer = InStrRev(path, StringResolver.GetString(2734))
        If position > 0 Then
            GetTextAfterLastSeparator = Right(path, Len(path) - position)
        End If
    End Function

    ''' <summary>
    ''' Turns the current selection into a range with each whole-row or whole-column area cut down
    ''' to the sheet's used range. Areas are rebuilt from row and column bounds and unioned in
    ''' selection order. A selection of the wrong type gives Nothing; an exception shows a message
    ''' box and also gives Nothing.
    ''' </summary>
    Function GetSelectedCells(Optional sheet As Excel.Worksheet = Nothing) As Excel.Range
        Dim selection As Excel.Range, area As Excel.Range
        Dim index As Integer, result As Excel.Range = Nothing
        Dim firstRow As Integer, lastRow As Integer, firstColumn As Integer, lastColumn As Integer
        Try
            Dim app As Excel.Application = ExcelApp
            ' Compared against a resolved type name, so shapes or other non-cell selections stop
            ' here before any range work.
            If TypeName(app.Selection) <> StringResolver.GetString(9992) Then Return Nothing
            selection = app.Selection
            If sheet Is Nothing Then sheet = app.ActiveSheet
            For index = 1 To selection.Areas.Count
                area = selection.Areas.Item(index)
                firstRow = 0 : lastRow = 0 : firstColumn = 0 : lastColumn = 0
                ' An area with as many rows as the sheet takes its row bounds from UsedRange.
                ' Example: if a whole column is selected and the used range starts at row 2 and
                ' has 9 rows, then firstRow is 2 and lastRow is 2 + 9 - 1 = 10.
                If area.Rows.Count = sheet.Rows.Count Then
                    firstRow = CInt(CallByName(sheet.UsedRange.Cells(1), StringResolver.GetString(118442), CallType.Get))
                    lastRow = firstRow + sheet.UsedRange.Rows.Count - 1
                End If
                If area.Columns.Count = sheet.Columns.Count Then
                    firstColumn = CInt(CallByName(sheet.UsedRange.Cells(1), StringResolver.GetString(131840), CallType.Get))
                    lastColumn = firstColumn + sheet.UsedRange.Columns.Count - 1
                End If
                ' Zero acts as the "not set yet" marker. Bounds not taken from UsedRange come from
                ' the area itself: the late-bound property of the first cell, and count minus one
                ' for the far edge.
                If firstRow = 0 Then firstRow = CInt(CallByName(area.Cells(1), StringResolver.GetString(118442), CallType.Get))
                If firstColumn = 0 Then firstColumn = CInt(CallByName(area.Cells(1), StringResolver.GetString(131840), CallType.Get))
                If lastRow = 0 Then lastRow = firstRow + area.Rows.Count - 1
                If lastColumn = 0 Then lastColumn = firstColumn + area.Columns.Count - 1
                ' The first area starts the result and later ones are unioned in, because Union
                ' cannot take a Nothing argument.
                If result Is Nothing Then
                    result = app.Range(app.Cells(firstRow, firstColumn), app.Cells(lastRow, lastColumn))
                Else
                    result = app.Union(result, app.Range(app.Cells(firstRow, firstColumn), app.Cells(lastRow, lastColumn)))
                End If
            Next
            app = Nothing
            GetSelectedCells = result
        Catch ex As Exception
            GetSelectedCells = Nothing
            MsgBox(ex.Message, MsgBoxStyle.Information, StringResolver.GetString(2646))
        End Try
    End Function

    ''' <summary>
    ''' Unless SkipKeyMacro is set, queues a resolved key sequence and then runs the built-in
    ''' command-bar control with Id 3627. The keys are queued before the command runs.
    ''' </summary>
    Private Sub RunMacroShortcut()
        If SkipKeyMacro Then Exit Sub
        ExcelApp.SendKeys(StringResolver.GetString(318926))
        ExcelApp.CommandBars.FindControl(Id:=3627).Execute()
    End Sub

    ''' <summary>
    ''' The key path embeds ExcelApp.Version, so each installed Excel version keeps its own copy of
    ''' the setting. The value is stored as an integer.
    ''' </summary>
    Private Sub WriteVersionSetting(name As String, value As Integer)
        My.Computer.Registry.SetValue(StringResolver.GetString(15458) & ExcelApp.Version & StringResolver.GetString(200450), name, value)
    End Sub

    ''' <summary>
    ''' The two optional parameters do not affect the result. The native return value is converted
    ''' to Boolean, so any nonzero result means True.
    ''' </summary>
    Function IsInternetConnected(Optional first As String = "", Optional second As String = "") As Boolean
        Dim flags As Int32, connectionName As String
        flags = 0
        ' Pre-fills a 512-character buffer so the native call has room to write the connection
        ' name; the length passed below must match it.
        connectionName = Space(512)
        IsInternetConnected = InternetGetConnectedStateEx(flags, connectionName, 512, 0)
    End Function

    ''' <summary>
    ''' Runs a resolved WMI query and concatenates, for each returned object, a resolved prefix and
    ''' the trimmed value of one property. The result is trimmed, and every occurrence of another
    ''' resolved string is removed. Any failure, such as WMI being unavailable or the property being
    ''' Nothing, gives "".
    ''' </summary>
    Function GetHardwareId() As String
        Try
            Dim item As System.Management.ManagementObject
            Dim id As String = ""
            For Each item In New Management.ManagementObjectSearcher(StringResolver.GetString(319118)).Get()
                id &= StringResolver.GetString(15242) & item.Item(StringResolver.GetString(319258)).ToString.Trim
            Next
            GetHardwareId = Replace(Trim(id), StringResolver.GetString(23830), "")
        Catch
            GetHardwareId = ""
        End Try
    End Function

    ''' <summary>
    ''' Each loop pass overwrites mac, so only the property of the last object returned by the WMI
    ''' query is kept. No results leave "", and any exception also gives "".
    ''' </summary>
    Private Function GetMacAddress() As String
        Try
            Dim adapter As ManagementObject
            Dim mac As String = ""
            For Each adapter In New ManagementObjectSearcher(StringResolver.GetString(319282)).Get
                mac = adapter(StringResolver.GetString(319344)).ToString.Trim
            Next
            GetMacAddress = mac
        Catch
            GetMacAddress = ""
        End Try
    End Function

    ''' <summary>
    ''' Returns the cells of target that lie outside every area of source. For each area it builds
    ''' everything outside the area's row-and-column rectangle, intersects those regions across all
    ''' areas, and intersects the result with target. Example: for target A1:C3 and source B2, the
    ''' parts are row 1, rows 3 to the end, column A and columns C to the end. Their union is every
    ''' cell except B2, so the result is A1:C3 without B2, eight cells.
    ''' </summary>
    Function CombineSelectedRanges(target As Excel.Range, source As Excel.Range) As Excel.Range
        Dim result As Excel.Range = Nothing
        Dim sheet As Excel.Worksheet
        Dim combined As Excel.Range, above As Excel.Range, below As Excel.Range,
            leftPart As Excel.Range, rightPart As Excel.Range, outside As Excel.Range
        Dim index As Integer, firstRow As Integer, lastRow As Integer, firstColumn As Integer,
            lastColumn As Integer, rowCount As Integer, columnCount As Integer
        Dim app As Excel.Application
        ' The two parents are compared by a late-bound property, so ranges on different sheets
        ' give Nothing. A target with the same address as source also gives Nothing. A missing
        ' source gives target, and a missing target gives Nothing.
        If source Is Nothing Then Return target
        If target Is Nothing Then Return result
        ' Both parents are read through one late-bound property, so target and source must come
        ' from sheets that agree on it.
        If CallByName(target.Parent, StringResolver.GetString(2654), CallType.Get) <> CallByName(source.Parent, StringResolver.GetString(2654), CallType.Get) Then Return result
        If target.Address = source.Address Then Return result
        sheet = source.Parent
        outside = Nothing
        app = ExcelApp
        If source IsNot Nothing Then
            rowCount = sheet.Cells.Rows.Count
            columnCount = sheet.Cells.Columns.Count
            For index = 1 To source.Areas.Count
                ' The last row and column of each area are its first cell's position plus its
                ' count minus one. Example: for C5:E9, lastRow = 5 + 5 - 1 = 9 and lastColumn = 3
                ' + 3 - 1 = 5.
                lastRow = CInt(source.Areas(index).Rows.Count + CallByName(source.Areas(index).Cells(1), StringResolver.GetString(118442), CallType.Get) - 1)
                lastColumn = CInt(source.Areas(index).Columns.Count + CallByName(source.Areas(index).Cells(1), StringResolver.GetString(131840), CallType.Get) - 1)
                combined = Nothing
                above = Nothing
                below = Nothing
                leftPart = Nothing
                rightPart = Nothing
                firstRow = CInt(CallByName(source.Areas(index).Cells(1), StringResolver.GetString(118442), CallType.Get))
                ' Each of the four bands is built only when it is non-empty. An area touching row
                ' 1, for example, has no band above it and contributes only the other three.
                If firstRow > 1 Then
                    above = sheet.Rows(StringResolver.GetString(23716) & CStr(firstRow - 1))
                End If
                If lastRow < rowCount Then
                    below = sheet.Rows(CStr(lastRow + 1) & StringResolver.GetString(23830) & CStr(rowCount))
                End If
                firstColumn = CInt(CallByName(source.Areas(index).Cells(1), StringResolver.GetString(131840), CallType.Get))
                If firstColumn > 1 Then
                    ' Whole columns 1 through firstColumn-1, built from the first-row cells and
                    ' widened with EntireColumn.
                    leftPart = sheet.Range(sheet.Cells(1, 1), sheet.Cells(1, firstColumn - 1)).EntireColumn
                End If
                If lastColumn < columnCount Then
                    rightPart = sheet.Range(sheet.Cells(1, lastColumn + 1), sheet.Cells(1, columnCount)).EntireColumn
                End If
                If above IsNot Nothing Then
                    combined = above
                End If
                If below IsNot Nothing Then
                    If combined Is Nothing Then combined = below Else combined = app.Union(combined, below)
                End If
                If leftPart IsNot Nothing Then
                    If combined Is Nothing Then combined = leftPart Else combined = app.Union(combined, leftPart)
                End If
                If rightPart IsNot Nothing Then
                    If combined Is Nothing Then combined = rightPart Else combined = app.Union(combined, rightPart)
                End If
                ' An area covering the whole sheet produces no band, and combined stays Nothing,
                ' so it does not narrow outside.
                If combined IsNot Nothing Then
                    If outside Is Nothing Then
                        outside = combined
                    Else
                        ' Intersecting across areas keeps only cells outside all of them.
                        ' Intersect returns Nothing when nothing overlaps, and outside then stays
                        ' Nothing for the following areas.
                        outside = app.Intersect(outside, combined)
                    End If
                End If
            Next
            If outside IsNot Nothing AndAlso target IsNot Nothing Then
                ' Runs only when some area produced a band; if outside is Nothing, result stays
                ' Nothing.
                result = app.Intersect(target, outside)
            End If
            app = Nothing
        ElseIf target Is Nothing Then
            result = Nothing
        Else
            result = target
        End If
        Return result
    End Function

    ''' <summary>
    ''' Loads the stored value into CachedValue and then clears it in the registry, so a second run
    ''' before LogLastRegistryValue finds it empty. Call this before LogLastRegistryValue.
    ''' </summary>
    Sub LoadCachedValue()
        CachedValue = ReadRegistryValue(StringResolver.GetString(174858))
        If CachedValue <> "" Then WriteRegistryValue(StringResolver.GetString(174858), "")
    End Sub

    ''' <summary>
    ''' Writes CachedValue back under the same name that LoadCachedValue cleared; an empty
    ''' CachedValue writes nothing and leaves the entry as it is.
    ''' </summary>
    Sub LogLastRegistryValue()
        If CachedValue <> "" Then WriteRegistryValue(StringResolver.GetString(174858), CachedValue)
    End Sub

    ''' <summary>
    ''' Maps an integer code to a one-character string: fixed half-open bands from 1601 to 5589 each
    ''' give one resolved string, and codes 5601 to 8794 index into a lookup string. The bands do
    ''' not overlap, so at most one of the If tests matches; codes outside all of them, including
    ''' 5590 to 5600, give "".
    ''' </summary>
    Private Function GetCodeInitial(code As Integer) As String
        GetCodeInitial = ""
        If code >= 1601 And code < 1637 Then GetCodeInitial = StringResolver.GetString(132838)
        If code >= 1637 And code < 1833 Then GetCodeInitial = StringResolver.GetString(157698)
        If code >= 1833 And code < 2078 Then GetCodeInitial = StringResolver.GetString(160202)
        If code >= 2078 And code < 2274 Then GetCodeInitial = StringResolver.GetString(160208)
        If code >= 2274 And code < 2302 Then GetCodeInitial = StringResolver.GetString(159912)
        If code >= 2302 And code < 2433 Then GetCodeInitial = StringResolver.GetString(159218)
        If code >= 2433 And code < 2594 Then GetCodeInitial = StringResolver.GetString(203254)
        If code >= 2594 And code < 2787 Then GetCodeInitial = StringResolver.GetString(203182)
        If code >= 2787 And code < 3106 Then GetCodeInitial = StringResolver.GetString(234846)
        If code >= 3106 And code < 3212 Then GetCodeInitial = StringResolver.GetString(234852)
        If code >= 3212 And code < 3472 Then GetCodeInitial = StringResolver.GetString(160214)
        If code >= 3472 And code < 3635 Then GetCodeInitial = StringResolver.GetString(234858)
        If code >= 3635 And code < 3722 Then GetCodeInitial = StringResolver.GetString(117396)
        If code >= 3722 And code < 3730 Then GetCodeInitial = StringResolver.GetString(219796)
        If code >= 3730 And code < 3858 Then GetCodeInitial = StringResolver.GetString(234864)
        If code >= 3858 And code < 4027 Then GetCodeInitial = StringResolver.GetString(234870)
        If code >= 4027 And code < 4086 Then GetCodeInitial = StringResolver.GetString(234876)
        If code >= 4086 And code < 4390 Then GetCodeInitial = StringResolver.GetString(234882)
        If code >= 4390 And code < 4558 Then GetCodeInitial = StringResolver.GetString(159212)
        If code >= 4558 And code < 4684 Then GetCodeInitial = StringResolver.GetString(234900)
        If code >= 4684 And code < 4925 Then GetCodeInitial = StringResolver.GetString(224174)
        If code >= 4925 And code < 5249 Then GetCodeInitial = StringResolver.GetString(234906)
        ' This band includes 5589 (<=), unlike the < bounds of the bands above it.
        If code >= 5249 And code <= 5589 Then GetCodeInitial = StringResolver.GetString(234912)
        If code >= 5601 And code <= 8794 Then
            ' The four-digit code is split into its first two and last two digits. The index into
            ' the lookup string is (first two - 56) * 94 + last two. Example: 5601 gives 0 * 94 +
            ' 1 = 1, and 5702 gives 1 * 94 + 2 = 96. The string pieces are converted to numbers
            ' implicitly.
            GetCodeInitial = Mid(StringResolver.GetString(319934), (Left(CStr(code), 2) - 56) * 94 + Right(CStr(code), 2), 1)
        End If
    End Function

    Friend Function GetThisAddIn() As Object
        Return AddInHost.ThisAddIn
    End Function

    ''' <summary>
    ''' The casts throw InvalidCastException if eventInfo is not a ComAwareEventInfo or handler is
    ''' not a delegate; AddComEventHandler applies the same rule.
    ''' </summary>
    Friend Sub RemoveComEventHandler(eventInfo As Object, target As Object, handler As Object)
        DirectCast(eventInfo, ComAwareEventInfo).RemoveEventHandler(target, DirectCast(handler, [Delegate]))
    End Sub

    Friend Function GetTypeFromHandle(handle As RuntimeTypeHandle) As Type
        Return Type.GetTypeFromHandle(handle)
    End Function

    Friend Function GetLocalizedString(id As Integer) As Object
        Return StringResolver.GetString(id)
    End Function

    Friend Sub AddComEventHandler(eventInfo As Object, target As Object, handler As Object)
        DirectCast(eventInfo, ComAwareEventInfo).AddEventHandler(target, DirectCast(handler, [Delegate]))
    End Sub

    ''' <summary>
    ''' Attaches an extra handler beside the Handles-based MyPane_VisibleChanged; it does not
    ''' replace it.
    ''' </summary>
    Friend Sub AddVisibleChangedHandler(pane As Object, handler As Object)
        AddHandler DirectCast(pane, CustomTaskPane).VisibleChanged, DirectCast(handler, EventHandler)
    End Sub

    Friend Function GetWrappedControl(wrapper As Object) As Object
        Return DirectCast(wrapper, RibbonHost.ExcelRibbonCollection).MainRibbon
    End Function

    ''' <summary>
    ''' Returns the shared field itself, so the result is Nothing until a pane has been assigned to
    ''' MyPane.
    ''' </summary>
    Friend Function GetMyPaneObject() As Object
        Return MyPane
    End Function

    Friend Function IsPaneVisible(pane As Object) As Boolean
        Return DirectCast(pane, CustomTaskPane).Visible
    End Function

    ''' <summary>
    ''' A typed route into WriteRegistryValue, so the value lands under the same shared key path as
    ''' the pane settings.
    ''' </summary>
    Friend Sub LogMessage(name As Object, value As Object)
        WriteRegistryValue(DirectCast(name, String), DirectCast(value, String))
    End Sub

    Friend Function IntToString(value As Integer) As Object
        Return CStr(value)
    End Function

    Friend Function GetPaneDockPosition(pane As Object) As MsoCTPDockPosition
        Return DirectCast(pane, CustomTaskPane).DockPosition
    End Function

    Friend Function GetPaneHeight(pane As Object) As Integer
        Return DirectCast(pane, CustomTaskPane).Height
    End Function

    Friend Function GetExecutingAssembly() As Object
        Return Reflection.Assembly.GetExecutingAssembly()
    End Function

    Friend Function GetControlFont(control As Object) As Object
        Return DirectCast(control, Control).Font
    End Function

    Friend Function GetFontSizeInPoints(font As Object) As Single
        Return DirectCast(font, Font).SizeInPoints
    End Function

    Friend Function GetAssemblyName(assembly As Object) As Object
        Return DirectCast(assembly, Reflection.Assembly).GetName()
    End Function

    Friend Function ConcatThree(first As Object, second As Object, third As Object) As Object
        Return DirectCast(first, String) & DirectCast(second, String) & DirectCast(third, String)
    End Function

    Friend Function GetManifestResourceStream2(assembly As Object, name As Object) As Object
        Return DirectCast(assembly, Reflection.Assembly).GetManifestResourceStream(DirectCast(name, String))
    End Function

    ''' <summary>
    ''' Convert.ToByte throws OverflowException for values outside 0 to 255; it does not wrap.
    ''' </summary>
    Friend Function ToByte(value As Integer) As Byte
        Return Convert.ToByte(value)
    End Function

    ''' <summary>
    ''' Writes count bytes starting at offset in buffer; offset plus count must not go past the end
    ''' of the array.
    ''' </summary>
    Friend Sub WriteFileBytes(stream As Object, buffer As Object, offset As Integer, count As Integer)
        DirectCast(stream, FileStream).Write(DirectCast(buffer, Byte()), offset, count)
    End Sub

    Friend Sub CloseStream(stream As Object)
        DirectCast(stream, Stream).Close()
    End Sub

    ''' <summary>
    ''' Unlike ReadRegistryValue, the key path and default are supplied by the caller here.
    ''' </summary>
    Friend Function GetRegistryValue(registry As Object, keyName As Object, valueName As Object, defaultValue As Object) As Object
        Return DirectCast(registry, RegistryProxy).GetValue(DirectCast(keyName, String), DirectCast(valueName, String), defaultValue)
    End Function

    Friend Function ToStringValue(value As Object) As Object
        Return CStr(value)
    End Function

    Friend Function GetRegistry(computer As Object) As Object
        Return DirectCast(computer, ServerComputer).Registry
    End Function

    Friend Sub SetRegistryValue(registry As Object, keyName As Object, valueName As Object, value As Object)
        DirectCast(registry, RegistryProxy).SetValue(DirectCast(keyName, String), DirectCast(valueName, String), value)
    End Sub

    Friend Function GetObjectValue(value As Object) As Object
        Return value
    End Function

    ''' <summary>
    ''' Returns the live Err object, so later errors change what the Number and Description wrappers
    ''' report. Number is 0 when no error is set.
    ''' </summary>
    Friend Function GetCurrentError() As Object
        Return Err()
    End Function

    Friend Function GetErrorNumber(errorObject As Object) As Integer
        Return DirectCast(errorObject, ErrObject).Number
    End Function

    Friend Function GetErrorDescription(errorObject As Object) As Object
        Return DirectCast(errorObject, ErrObject).Description
    End Function

    ''' <summary>
    ''' Returns which button the user pressed, for example MsgBoxResult.Yes or MsgBoxResult.No.
    ''' </summary>
    Friend Function ShowMessageBox(prompt As Object, style As MsgBoxStyle, title As Object) As MsgBoxResult
        Return MsgBox(prompt, style, title)
    End Function

    Friend Function GetAreasCount(areas As Object) As Integer
        Return DirectCast(areas, Excel.Areas).Count
    End Function

    ''' <summary>
    ''' Len returns 0 for Nothing, where String.Length would throw.
    ''' </summary>
    Friend Function GetLength(text As Object) As Integer
        Return Len(DirectCast(text, String))
    End Function

    ''' <summary>
    ''' Returns -1, 0 or 1. Under VB rules Nothing and "" compare as equal, and textCompare True
    ''' ignores case.
    ''' </summary>
    Friend Function CompareStrings(left As Object, right As Object, textCompare As Boolean) As Integer
        Return Operators.CompareString(DirectCast(left, String), DirectCast(right, String), textCompare)
    End Function

    Friend Function ConcatStrings(first As Object, second As Object) As Object
        Return DirectCast(first, String) & DirectCast(second, String)
    End Function

    ''' <summary>
    ''' Positions are 1-based, and 0 means not found.
    ''' </summary>
    Friend Function FindText(text As Object, search As Object, compare As CompareMethod) As Integer
        Return InStr(DirectCast(text, String), DirectCast(search, String), compare)
    End Function

    Friend Function GetLeft(text As Object, length As Integer) As Object
        Return Left(DirectCast(text, String), length)
    End Function

    Friend Function GetRight(text As Object, length As Integer) As Object
        Return Right(DirectCast(text, String), length)
    End Function

    Friend Function GetExceptionMessage(exception As Object) As Object
        Return DirectCast(exception, Exception).Message
    End Function

    Friend Function GetMid(text As Object, start As Integer, length As Integer) As Object
        Return Mid(DirectCast(text, String), start, length)
    End Function

    ''' <summary>
    ''' Searches backward from start, where -1 means from the end. It returns the 1-based position
    ''' of the match, or 0 if none.
    ''' </summary>
    Friend Function FindLastIndex(text As Object, search As Object, start As Integer, compare As CompareMethod) As Integer
        Return InStrRev(DirectCast(text, String), DirectCast(search, String), start, compare)
    End Function

    ''' <summary>
    ''' Calls the String method directly, so Nothing throws here, while the VB string wrappers above
    ''' treat Nothing as "".
    ''' </summary>
    Friend Function ToUpperCase(text As Object) As Object
        Return DirectCast(text, String).ToUpper()
    End Function

    Friend Sub RefreshState()
        RefreshStateCore()
    End Sub

    Friend Sub RandomizeSeed()
        Randomize()
    End Sub

    Friend Function DecimalToSingle(value As Decimal) As Single
        Return CSng(value)
    End Function

    ''' <summary>
    ''' Int rounds toward negative infinity, so 2.7 gives 2 but -2.5 gives -3; TruncateDouble
    ''' behaves the same way.
    ''' </summary>
    Friend Function TruncateSingle(value As Single) As Single
        Return Int(value)
    End Function

    Friend Function CharToString(value As Char) As Object
        Return CStr(value)
    End Function

    ''' <summary>
    ''' With fromBase 16, "ff" gives 255. Text outside the byte range throws OverflowException.
    ''' </summary>
    Friend Function ParseHexByte(text As Object, fromBase As Integer) As Byte
        Return Convert.ToByte(DirectCast(text, String), fromBase)
    End Function

    Friend Function GetCharFromCode(code As Integer) As Char
        Return Chr(code)
    End Function

    Friend Function GetTypeName(value As Object) As Object
        Return TypeName(value)
    End Function

    Friend Function GetRangeCount(range As Object) As Integer
        Return DirectCast(range, Excel.Range).Count
    End Function

    ''' <summary>
    ''' CInt rounds half to even, so 2.5 gives 2 and 3.5 gives 4.
    ''' </summary>
    Friend Function ToInt(value As Object) As Integer
        Return CInt(value)
    End Function

    ''' <summary>
    ''' copyBack is a Boolean array that the binder fills to show which arguments were changed
    ''' ByRef; the caller copies those values back.
    ''' </summary>
    Friend Function LateGetMember(target As Object, type As Type, name As Object, args As Object, argNames As Object, typeArgs As Object, copyBack As Object) As Object
        Return NewLateBinding.LateGet(target, type, DirectCast(name, String), DirectCast(args, Object()), DirectCast(argNames, String()), DirectCast(typeArgs, Type()), DirectCast(copyBack, Boolean()))
    End Function

    Friend Function ReadRegistryText(name As Object) As Object
        Return ReadRegistryValue(DirectCast(name, String))
    End Function

    Friend Function GetWorkbookCount(workbooks As Object) As Integer
        Return DirectCast(workbooks, Excel.Workbooks).Count
    End Function

    Friend Sub LateSetComplexMember(target As Object, type As Type, name As Object, args As Object, argNames As Object, typeArgs As Object, optimisticSet As Boolean, rValueBase As Boolean)
        NewLateBinding.LateSetComplex(target, type, DirectCast(name, String), DirectCast(args, Object()), DirectCast(argNames, String()), DirectCast(typeArgs, Type()), optimisticSet, rValueBase)
    End Sub

    Friend Sub DisposeObject(value As Object)
        DirectCast(value, IDisposable).Dispose()
    End Sub

    ''' <summary>
    ''' Current is only valid after MoveNextEnumerator has returned True.
    ''' </summary>
    Friend Function GetEnumeratorCurrent(enumerator As Object) As Object
        Return DirectCast(enumerator, IEnumerator).Current
    End Function

    Friend Function MoveNextEnumerator(enumerator As Object) As Boolean
        Return DirectCast(enumerator, IEnumerator).MoveNext()
    End Function

    Friend Sub SetDisplayGridlines(window As Object, value As Boolean)
        DirectCast(window, Excel.Window).DisplayGridlines = value
    End Sub

    Friend Function ToDecimal(value As Object) As Decimal
        Return CDec(value)
    End Function

    Friend Function AddDecimal(first As Decimal, second As Decimal) As Decimal
        Return first + second
    End Function

    Friend Function CheckCondition(value As Object) As Boolean
        Return CheckConditionCore(value)
    End Function

    Friend Function ConcatStringArray(values As Object) As Object
        Return String.Concat(DirectCast(values, String()))
    End Function

    ''' <summary>
    ''' With wait True, Shell returns 0 if the program ends within timeout milliseconds and the
    ''' process ID if it is still running.
    ''' </summary>
    Friend Function RunShell(command As Object, style As AppWinStyle, wait As Boolean, timeout As Integer) As Integer
        Return Shell(DirectCast(command, String), style, wait, timeout)
    End Function

    Friend Function GetComputerService() As Object
        Return My.Computer
    End Function

    Friend Function GetSpecialDirectories(fileSystem As Object) As Object
        Return DirectCast(fileSystem, FileSystemProxy).SpecialDirectories
    End Function

    Friend Function GetTempDirectory(directories As Object) As Object
        Return DirectCast(directories, SpecialDirectoriesProxy).Temp
    End Function

    ''' <summary>
    ''' Returns the tail after the last separator, not GetFileName's leading part. GetFileNameValue
    ''' further down wraps GetFileName instead.
    ''' </summary>
    Friend Function GetFileNameObject(path As Object) As Object
        Return GetTextAfterLastSeparator(DirectCast(path, String))
    End Function

    Friend Function ToDoubleValue(text As Object) As Double
        Return CDbl(DirectCast(text, String))
    End Function

    ''' <summary>
    ''' The &amp; operator turns both operands into strings, and Nothing becomes "", so this never
    ''' fails on Nothing.
    ''' </summary>
    Friend Function ConcatObjects(first As Object, second As Object) As Object
        Return first & second
    End Function

    Friend Sub SetConnectionString(connection As Object, value As Object)
        DirectCast(connection, OleDbConnection).ConnectionString = DirectCast(value, String)
    End Sub

    ''' <summary>
    ''' restrictions is an array of filter values matched by position against the schema's columns;
    ''' a Nothing entry leaves that column unfiltered.
    ''' </summary>
    Friend Function GetOleDbSchema(connection As Object, schema As Guid, restrictions As Object) As Object
        Return DirectCast(connection, OleDbConnection).GetOleDbSchemaTable(schema, DirectCast(restrictions, Object()))
    End Function

    Friend Function GetDataRows(table As Object) As Object
        Return DirectCast(table, DataTable).Rows
    End Function

    ''' <summary>
    ''' Looks the field up by column name and throws if the table has no such column. A database
    ''' null comes back as DBNull, not Nothing.
    ''' </summary>
    Friend Function GetDataRowField(row As Object, column As Object) As Object
        Return DirectCast(row, DataRow)(DirectCast(column, String))
    End Function

    Friend Function ToBooleanValue(value As Object) As Boolean
        Return CBool(value)
    End Function

    Friend Function IsNumericObject(value As Object) As Boolean
        Return IsNumeric(value)
    End Function

    Friend Sub SetSplitColumn(window As Object, value As Integer)
        DirectCast(window, Excel.Window).SplitColumn = value
    End Sub

    Friend Sub SetSplitRow(window As Object, value As Integer)
        DirectCast(window, Excel.Window).SplitRow = value
    End Sub

    Friend Function DecimalToString(value As Decimal) As Object
        Return CStr(value)
    End Function

    Friend Sub WriteAllTextFile(path As Object, contents As Object)
        File.WriteAllText(DirectCast(path, String), DirectCast(contents, String))
    End Sub

    ''' <summary>
    ''' Moves to the next row and returns False once the rows run out; GetReaderValue is valid only
    ''' after a True result.
    ''' </summary>
    Friend Function ReadOleDbRow(reader As Object) As Boolean
        Return DirectCast(reader, OleDbDataReader).Read()
    End Function

    Friend Function GetReaderValue(reader As Object, ordinal As Integer) As Object
        Return DirectCast(reader, OleDbDataReader)(ordinal)
    End Function

    Friend Function GetSheetsCount(sheets As Object) As Integer
        Return DirectCast(sheets, Excel.Sheets).Count
    End Function

    Friend Sub ShowControl(control As Object)
        DirectCast(control, Control).Show()
    End Sub

    ''' <summary>
    ''' Late-bound +: two numbers are added and two strings are concatenated, so the result type
    ''' depends on the operands.
    ''' </summary>
    Friend Function AddObjects(first As Object, second As Object) As Object
        Return first + second
    End Function

    Friend Sub SetDialogFileName(dialog As Object, fileName As Object)
        DirectCast(dialog, System.Windows.Forms.FileDialog).FileName = DirectCast(fileName, String)
    End Sub

    Friend Sub SetDialogTitle(dialog As Object, title As Object)
        DirectCast(dialog, System.Windows.Forms.FileDialog).Title = DirectCast(title, String)
    End Sub

    Friend Function ShowDialogResult(dialog As Object) As DialogResult
        Return DirectCast(dialog, CommonDialog).ShowDialog()
    End Function

    Friend Function GetSlValue(holder As Object) As Object
        Return DirectCast(holder, DataHolder).SL
    End Function

    Friend Sub SetNumericValue(control As Object, value As Decimal)
        DirectCast(control, NumericUpDown).Value = value
    End Sub

    ''' <summary>
    ''' Forwards to WriteVersionSetting, so the value is stored under the key path for the running
    ''' Excel version.
    ''' </summary>
    Friend Sub SetVersionSetting(name As Object, value As Integer)
        WriteVersionSetting(DirectCast(name, String), value)
    End Sub

    Friend Sub InvokeMacroShortcut()
        RunMacroShortcut()
    End Sub

    Friend Function GetEnvironmentVariable(name As Object) As Object
        Return Environ(DirectCast(name, String))
    End Function

    ''' <summary>
    ''' Returns the first matching name, or "" if there is none.
    ''' </summary>
    Friend Function FindFirstFile(pattern As Object, attributes As FileAttribute) As Object
        Return Dir(DirectCast(pattern, String), attributes)
    End Function

    ''' <summary>
    ''' Throws if the new name already exists or the old file is missing.
    ''' </summary>
    Friend Sub RenameFile(oldPath As Object, newPath As Object)
        Rename(DirectCast(oldPath, String), DirectCast(newPath, String))
    End Sub

    Friend Sub WaitForProcessExit(process As Object)
        DirectCast(process, Process).WaitForExit()
    End Sub

    Friend Sub DisposeComponent(component As Object)
        DirectCast(component, System.ComponentModel.Component).Dispose()
    End Sub

    Friend Sub SetSmtpCredentials(client As Object, credentials As Object)
        DirectCast(client, SmtpClient).Credentials = DirectCast(credentials, ICredentialsByHost)
    End Sub

    Friend Sub SetSmtpPort(client As Object, port As Integer)
        DirectCast(client, SmtpClient).Port = port
    End Sub

    ''' <summary>
    ''' IIf evaluates both parts before choosing one, so neither argument can be used to guard the
    ''' other against errors.
    ''' </summary>
    Friend Function IIfValue(condition As Boolean, truePart As Object, falsePart As Object) As Object
        Return IIf(condition, truePart, falsePart)
    End Function

    Friend Sub SetMailSubject(message As Object, subject As Object)
        DirectCast(message, MailMessage).Subject = DirectCast(subject, String)
    End Sub

    Friend Sub SetMailBody(message As Object, body As Object)
        DirectCast(message, MailMessage).Body = DirectCast(body, String)
    End Sub

    Friend Function ConcatFourStrings(first As Object, second As Object, third As Object, fourth As Object) As Object
        Return DirectCast(first, String) & DirectCast(second, String) & DirectCast(third, String) & DirectCast(fourth, String)
    End Function

    ''' <summary>
    ''' True only for values of type Exception; an Excel error value read from a cell does not
    ''' qualify.
    ''' </summary>
    Friend Function IsErrorValue(value As Object) As Boolean
        Return IsError(value)
    End Function

    ''' <summary>
    ''' Ranks start at 1. For an empty array UBound returns -1.
    ''' </summary>
    Friend Function GetArrayUpperBound(values As Object, rank As Integer) As Integer
        Return UBound(DirectCast(values, Array), rank)
    End Function

    Friend Function GetEncodedBytes(encoding As Object, text As Object) As Object
        Return DirectCast(encoding, System.Text.Encoding).GetBytes(DirectCast(text, String))
    End Function

    Friend Function GetFileNameValue(path As Object) As Object
        Return GetFileName(DirectCast(path, String))
    End Function

    Friend Function GetMailAttachments(message As Object) As Object
        Return DirectCast(message, MailMessage).Attachments
    End Function

    ''' <summary>
    ''' Copies elements from source into destination up to the shorter length and returns
    ''' destination, as ReDim Preserve does.
    ''' </summary>
    Friend Function CopyArrayValues(source As Object, destination As Object) As Object
        Return Utils.CopyArray(DirectCast(source, Array), DirectCast(destination, Array))
    End Function

    Friend Function LateIndexGetValue(target As Object, args As Object, argNames As Object) As Object
        Return NewLateBinding.LateIndexGet(target, DirectCast(args, Object()), DirectCast(argNames, String()))
    End Function

    Friend Function ComputeValue(first As Object, second As Object) As Object
        Return ComputeValueCore(DirectCast(first, String), DirectCast(second, String))
    End Function

    Friend Sub SetMailFrom(message As Object, sender As Object)
        DirectCast(message, MailMessage).From = DirectCast(sender, MailAddress)
    End Sub

    ''' <summary>
    ''' Returns a value in [0, 1); call RandomizeSeed first to get a different sequence on each run.
    ''' </summary>
    Friend Function GetRandomFloat() As Single
        Return Rnd()
    End Function

    Friend Function GetNowValue() As Date
        Return Now
    End Function

    Friend Function GetMinuteValue(value As Date) As Integer
        Return Minute(value)
    End Function

    Friend Function GetSearcherResults(searcher As Object) As Object
        Return DirectCast(searcher, ManagementObjectSearcher).Get()
    End Function

    Friend Function GetCollectionEnumerator(collection As Object) As Object
        Return DirectCast(collection, ManagementObjectCollection).GetEnumerator()
    End Function

    Friend Function GetEnumeratorCurrentObject(enumerator As Object) As Object
        Return DirectCast(enumerator, ManagementObjectCollection.ManagementObjectEnumerator).Current
    End Function

    Friend Function MoveNextManagement(enumerator As Object) As Boolean
        Return DirectCast(enumerator, ManagementObjectCollection.ManagementObjectEnumerator).MoveNext()
    End Function

    ''' <summary>
    ''' VB Replace returns the text starting at position start, not the whole string with its
    ''' leading part kept. A count of -1 replaces every match.
    ''' </summary>
    Friend Function ReplaceText(text As Object, find As Object, replacement As Object, start As Integer, count As Integer, compare As CompareMethod) As Object
        Return Replace(DirectCast(text, String), DirectCast(find, String), DirectCast(replacement, String), start, count, compare)
    End Function

    Friend Function TransformText(text As Object) As Object
        Return TransformTextCore(DirectCast(text, String))
    End Function

    ''' <summary>
    ''' Only the first character is used, and an empty string throws.
    ''' </summary>
    Friend Function GetAsciiCode(text As Object) As Integer
        Return Asc(DirectCast(text, String))
    End Function

    Friend Function GetLocalSetting() As Object
        Return GetLocalSettingCore()
    End Function

    ''' <summary>
    ''' Text that cannot be read as a number throws InvalidCastException, and fractional text is
    ''' rounded half to even.
    ''' </summary>
    Friend Function ToIntValue(text As Object) As Integer
        Return CInt(DirectCast(text, String))
    End Function

    Friend Function GetFileSystemService(computer As Object) As Object
        Return DirectCast(computer, ServerComputer).FileSystem
    End Function

    Friend Function GetSndLetter(converter As Object, text As Object) As Object
        Return DirectCast(converter, USClass).getSNDLetter(DirectCast(text, String))
    End Function

    Friend Function JoinStrings(first As Object, second As Object) As Object
        Return JoinStringsCore(DirectCast(first, String), DirectCast(second, String))
    End Function

    Friend Function DirectoryExists2(fileSystem As Object, path As Object) As Boolean
        Return DirectCast(fileSystem, FileSystemProxy).DirectoryExists(DirectCast(path, String))
    End Function

    Friend Sub OpenFile(fileNumber As Integer, path As Object, mode As OpenMode, access As OpenAccess, share As OpenShare, recordLength As Integer)
        FileOpen(fileNumber, DirectCast(path, String), mode, access, share, recordLength)
    End Sub

    Friend Sub CloseFiles(fileNumbers As Object)
        FileClose(DirectCast(fileNumbers, Integer()))
    End Sub

    Friend Function GetResultValue(text As Object) As Object
        Return GetResultValueCore(DirectCast(text, String))
    End Function

    ''' <summary>
    ''' Uses round-half-to-even, so 2.5 gives 2 and 3.5 gives 4.
    ''' </summary>
    Friend Function RoundDouble(value As Double) As Double
        Return Math.Round(value)
    End Function

    ''' <summary>
    ''' A limit of -1 returns every piece. A delimiter that does not occur gives a one-element array
    ''' holding the whole text.
    ''' </summary>
    Friend Function SplitText(text As Object, delimiter As Object, limit As Integer, compare As CompareMethod) As Object
        Return Split(DirectCast(text, String), DirectCast(delimiter, String), limit, compare)
    End Function

    Friend Function SubtractObjects(first As Object, second As Object) As Object
        Return first - second
    End Function

    Friend Function CompareObjectsEqual(first As Object, second As Object, textCompare As Boolean) As Object
        Return Operators.CompareObjectEqual(first, second, textCompare)
    End Function

    ''' <summary>
    ''' Late-bound Or acts bitwise on integers and logically on Booleans.
    ''' </summary>
    Friend Function OrObjects(first As Object, second As Object) As Object
        Return first Or second
    End Function

    Friend Function FormatValue(value As Object, formatText As Object) As Object
        Return Format(value, DirectCast(formatText, String))
    End Function

    ''' <summary>
    ''' Unlike CompareObjectsEqual, this converts the result to Boolean, so it can be used directly
    ''' in If conditions.
    ''' </summary>
    Friend Function ConditionalEqual(first As Object, second As Object, textCompare As Boolean) As Boolean
        Return Operators.ConditionalCompareObjectEqual(first, second, textCompare)
    End Function

    Friend Sub LateSetMember(target As Object, type As Type, name As Object, args As Object, argNames As Object, typeArgs As Object)
        NewLateBinding.LateSet(target, type, DirectCast(name, String), DirectCast(args, Object()), DirectCast(argNames, String()), DirectCast(typeArgs, Type()))
    End Sub

    Friend Function GetEnumerableEnumerator(values As Object) As Object
        Return DirectCast(values, IEnumerable).GetEnumerator()
    End Function

    ''' <summary>
    ''' For a String, this gives the character count, and Nothing gives 0.
    ''' </summary>
    Friend Function GetLengthObject(value As Object) As Integer
        Return Len(value)
    End Function

    ''' <summary>
    ''' String.Replace throws for Nothing text and for an empty find string, and it always compares
    ''' case-sensitively.
    ''' </summary>
    Friend Function ReplaceString(text As Object, find As Object, replacement As Object) As Object
        Return DirectCast(text, String).Replace(DirectCast(find, String), DirectCast(replacement, String))
    End Function

    Friend Function FileExists2(fileSystem As Object, path As Object) As Boolean
        Return DirectCast(fileSystem, FileSystemProxy).FileExists(DirectCast(path, String))
    End Function

    Friend Function GetFileInfo2(fileSystem As Object, path As Object) As Object
        Return DirectCast(fileSystem, FileSystemProxy).GetFileInfo(DirectCast(path, String))
    End Function

    Friend Function GetLastModified(response As Object) As Date
        Return DirectCast(response, HttpWebResponse).LastModified
    End Function

    Friend Function GetLastWriteTime(info As Object) As Date
        Return DirectCast(info, FileSystemInfo).LastWriteTime
    End Function

    Friend Sub DeleteFile2(fileSystem As Object, path As Object)
        DirectCast(fileSystem, FileSystemProxy).DeleteFile(DirectCast(path, String))
    End Sub

    Friend Sub SetControlTag(control As Object, tag As Object)
        DirectCast(control, Control).Tag = tag
    End Sub

    ''' <summary>
    ''' Can return Nothing when no new process is started, for example when an already running
    ''' process handles the file.
    ''' </summary>
    Friend Function StartProcess(fileName As Object) As Object
        Return Process.Start(DirectCast(fileName, String))
    End Function

    ''' <summary>
    ''' Returns the next unused file number for OpenFile. Call it again only after opening, because
    ''' it hands out the same number until that number is in use.
    ''' </summary>
    Friend Function GetFreeFile() As Integer
        Return FreeFile()
    End Function

    Friend Function GetRawFormat(image As Object) As Object
        Return DirectCast(image, Image).RawFormat
    End Function

    Friend Function TruncateDouble(value As Double) As Double
        Return Int(value)
    End Function

    Friend Function TrimValue(text As Object) As Object
        Return Trim(DirectCast(text, String))
    End Function

    ''' <summary>
    ''' An empty separator array makes String.Split break on white space.
    ''' </summary>
    Friend Function SplitByChars(text As Object, separators As Object) As Object
        Return DirectCast(text, String).Split(DirectCast(separators, Char()))
    End Function

    Friend Function GetMenuButton() As Object
        Return MenuCTCX
    End Function

    Friend Sub InvokeEfqAction()
        RunFirstAction()
    End Sub

    Friend Sub InvokeLFIAction()
        RunSecondAction()
    End Sub

    Friend Function IsFeatureEnabled() As Boolean
        Return IsFeatureEnabledCore()
    End Function

    ''' <summary>
    ''' True when the sheet's contents are protected; this says nothing about protection of drawing
    ''' objects or scenarios.
    ''' </summary>
    Friend Function IsSheetProtected(sheet As Object) As Boolean
        Return DirectCast(sheet, Excel._Worksheet).ProtectContents
    End Function

    Friend Function IsAddInOpen(addIn As Object) As Boolean
        Return DirectCast(addIn, Excel.AddIn).IsOpen
    End Function
End Module
End Namespace
