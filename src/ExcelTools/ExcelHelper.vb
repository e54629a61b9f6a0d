' Keeps shared state for an Excel add-in and declares the native calls it relies on. The startup
' check copies a file whose name depends on process bitness. It accepts the copy only if the
' copy's length is in an allowed set and a comparison result matches the tail of an expected
' string. License validation and token computation send each call to the 32-bit or the 64-bit
' native library, chosen by IntPtr.Size. Two task pane handlers save the pane's visibility, dock
' position and size through WriteSetting.
Imports EXCEL必备工具箱
Imports Microsoft.Office.Core
Imports System.IO

Namespace Global.ExcelTools
Partial Module ExcelHelper
    Public ExcelApp As Microsoft.Office.Interop.Excel.Application
    Public RetryCount As Integer
    Public WithEvents MenuCTCX As CommandBarButton
    Public Attempts As Integer
    Public IsInitialized As Boolean
    Public IsDirty As Boolean
    Public ActivePath As String
    Public IsEnabled As Boolean
    Public IsRunning As Boolean
    Public Config As AppConfig
    Public IsActivated As Boolean
    Public Options As ToolOptions
    Public Session As WorkbookSession
    Public Rules() As SheetRule
    Public TaskPane As MyTaskPane
    Public IsShuttingDown As Boolean
    Public CurrentFile As String
    Public SourceFolder As String
    Public TargetFolder As String
    Public State As Object
    Public Entries() As String
    Public Keywords() As String
    Public Tag As Object
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below attach to whichever pane is assigned here;
    ''' assigning a new pane moves the handlers to it.
    ''' </summary>
    Public WithEvents CustomPane As Microsoft.Office.Tools.CustomTaskPane

    ''' <summary>
    ''' Window and device-context functions; the "A" aliases pass strings as ANSI.
    ''' </summary>
    Private Declare Function SetForegroundWindow Lib "user32" (ByVal hWnd As Integer) As Integer
    Private Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    Private Declare Function FindWindowEx Lib "user32" Alias "FindWindowExA" (ByVal hWnd1 As Integer, ByVal hWnd2 As Integer, ByVal lpsz1 As String, ByVal lpsz2 As String) As Integer
    ''' <summary>
    ''' License functions come from the native library under short aliases, and the X64 set mirrors
    ''' them. Each caller picks exactly one set by IntPtr.Size, so a process calls only the library
    ''' that matches its bitness.
    ''' </summary>
    Private Declare Function ValidateLicenseKey Lib "rca.dll" Alias "U00" (ByVal key As String) As Boolean
    Private Declare Function ComputeLicenseHash Lib "rca.dll" Alias "U01" (ByVal key As String, ByVal code As String, ByVal buffer As String) As Boolean
    Private Declare Function VerifyToken Lib "rca.dll" Alias "U03" (ByVal token As String, ByVal code As String) As Boolean
    Private Declare Function ValidateLicenseKeyX64 Lib "rcaX64.dll" Alias "U00X64" (ByVal key As String) As Boolean
    Private Declare Function ComputeLicenseHashX64 Lib "rcaX64.dll" Alias "U01X64" (ByVal key As String, ByVal code As String, ByVal buffer As String) As Boolean
    Private Declare Function VerifyTokenX64 Lib "rcaX64.dll" Alias "U03X64" (ByVal token As String, ByVal code As String) As Boolean
    Public Declare Function GetKeyState Lib "user32" (ByVal nVirtKey As Integer) As Short
    Private Declare Function GetWindow Lib "user32" (ByVal hWnd As Integer, ByVal wCmd As Integer) As Integer
    Private Declare Function GetClassName Lib "user32" Alias "GetClassNameA" (ByVal hWnd As Integer, ByVal lpClassName As String, ByVal nMaxCount As Integer) As Integer
    Private Declare Function GetDC Lib "user32" (ByVal hWnd As Integer) As Integer
    Private Declare Function GetDeviceCaps Lib "gdi32" (ByVal hdc As Integer, ByVal nIndex As Integer) As Integer
    Private Declare Function ReleaseDC Lib "user32.dll" (ByVal hWnd As Integer, ByVal hdc As Integer) As Integer
    Private Declare Function SetProcessDPIAware Lib "user32.dll" () As Boolean

    ''' <summary>
    ''' Returns True only when the copied file's length and comparison value both match. If the
    ''' source file is missing, the result stays False, and promptIfMissing only chooses which
    ''' message is shown.
    ''' </summary>
    Public Function RunStartupCheck(Optional ByVal promptIfMissing As Boolean = True) As Boolean
        Dim sourcePath As String
        Dim sizes As List(Of String)
        Dim expected As String, fileName As String, targetPath As String
        Dim result As Boolean = False
        Dim info As FileInfo
        Try
            Dim is64Bit As Boolean = False
            ' IntPtr.Size is 8 in a 64-bit process and 4 in a 32-bit one.
            If IntPtr.Size = 8 Then
                is64Bit = True
            End If
            fileName = CStr(ConvertText("") & IIf(is64Bit, ConvertText(""), "") & "")
            ' The stored setting is treated as a template, and fileName is substituted into it.
            sourcePath = Replace(ReadSetting(ConvertText("")), "", fileName)
            If File.Exists(sourcePath) Then
                targetPath = Trim("") & ""
                ' The old target is deleted first because File.Copy without overwrite throws when
                ' the destination exists.
                If File.Exists(targetPath) Then
                    File.Delete(targetPath)
                End If
                File.Copy(sourcePath, targetPath)
                sizes = New List(Of String)
                expected = ""
                If Not is64Bit Then
                    sizes.Add("")
                    expected = ""
                Else
                    sizes.Add("")
                    sizes.Add("")
                    expected = ""
                End If
                info = New FileInfo(targetPath)
                ' Length is compared as text against the allowed sizes; the 64-bit branch allows
                ' two sizes.
                If sizes.Contains(CStr(info.Length)) Then
                    ' Mid(expected, Len(expected) - 3) keeps the last four characters. For a
                    ' 10-character expected value, the start is 7, so characters 7 through 10 are
                    ' compared.
                    If CStr(CompareStrings(targetPath, ConvertText(""), True)) = Mid(expected, Len(expected) - 3) Then
                        result = True
                    Else
                        result = False
                    End If
                Else
                    ' On a size mismatch the observed length is saved before the check fails.
                    WriteSetting("", CStr(info.Length))
                    result = False
                End If
                If Not result Then
                    MsgBox(ConvertText(""), MsgBoxStyle.OkOnly, Nothing)
                End If
            ElseIf promptIfMissing Then
                MsgBox(ConvertText("") & sourcePath & ConvertText("") & "" & ConvertText("") & "" & "", MsgBoxStyle.Information, "")
            Else
                MsgBox("", MsgBoxStyle.Information, "")
            End If
        Catch ex As Exception
            ' Any exception, such as a failed copy, ends here, and the function returns whatever
            ' result held at that point.
            MsgErr()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Returns False when the native call throws, because result keeps its default.
    ''' </summary>
    Public Function ValidateLicense(ByVal key As String) As Boolean
        Dim result As Boolean
        Try
            Dim is64Bit As Boolean = False
            If IntPtr.Size = 8 Then
                is64Bit = True
            End If
            If Not is64Bit Then
                result = ValidateLicenseKey(key)
            Else
                result = ValidateLicenseKeyX64(key)
            End If
        Catch ex As Exception
            MsgErr()
        End Try
        Return result
    End Function

    Public Function ComputeLicenseToken(ByVal key As String, ByVal code As String) As String
        Dim success As Boolean
        Dim buffer As String
        ' The buffer is pre-filled with 1024 null characters so the native function has space to
        ' write its output.
        buffer = StrDup(1024, Chr(0))
        Try
            Dim is64Bit As Boolean = False
            If IntPtr.Size = 8 Then
                is64Bit = True
            End If
            If Not is64Bit Then
                success = ComputeLicenseHash(key, code, buffer)
            Else
                success = ComputeLicenseHashX64(key, code, buffer)
            End If
            If success Then
                ' Padding is cleaned up only after a successful call.
                buffer = Replace(buffer, "", "")
            End If
        Catch ex As Exception
            MsgErr()
        End Try
        ' Failure and exceptions both yield an empty string, so callers cannot tell them apart.
        If success Then
            Return buffer
        Else
            Return ""
        End If
    End Function

    Private Sub OnTaskPaneVisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CustomPane.VisibleChanged
        ' Skipped during shutdown so the ribbon is not touched while the add-in is unloading.
        If Not IsShuttingDown Then
            ' Mirrors pane visibility into the ribbon toggle; the toggle's resulting state is then
            ' saved.
            ExtractHandle(ExtractWrappedValue(GetDefaultValue())).Checked = CustomPane.Visible
            If CType(GetDefaultValue(), RibbonHost.ExcelRibbonCollection).MainRibbon.DH.Checked Then
                WriteSetting("", "")
            Else
                WriteSetting("", "")
            End If
        End If
    End Sub

    Private Sub OnTaskPaneDockChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CustomPane.DockPositionChanged
        ' Dock position is saved as its integer enum value.
        WriteSetting("", CStr(CInt(CustomPane.DockPosition)))
        ' For top or bottom docks the height is the relevant size, and for left, right or floating
        ' panes the width is.
        If CustomPane.DockPosition = MsoCTPDockPosition.msoCTPDockPositionBottom Or CustomPane.DockPosition = MsoCTPDockPosition.msoCTPDockPositionTop Then
            ' Sizes of 10 or less are not written, so the previously stored size is kept.
            If CurrentPane().Height > 10 Then
                WriteSetting("", CStr(CurrentPane().Height))
            End If
        Else
            If CurrentPane().Width > 10 Then
                WriteSetting("", CStr(CustomPane.Width))
            End If
        End If
    End Sub

End Module
End Namespace
