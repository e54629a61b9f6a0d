' Holds a screen-capture form that keeps a reference to whichever of three caller forms registers
' itself through Instance, choosing the field by the caller's Name. GetPixelColorValue reads one
' screen pixel's color through Win32 calls, opening and releasing a screen device context on each
' call.
Imports System.Runtime.InteropServices
''' <summary>
''' 截屏
''' </summary>
''' <remarks></remarks>

Public Class 截图窗体
    Inherits Form

    Private _frmPL As QrBarcodeForm
    Private _frmPW As MainForm6
    Private _frmSJ As ExcelToolboxForm17
    Private newPoint As Point
    Private objForm As Object
    Private blnMouseDown As Boolean
    Private bitBackGround As Bitmap
    Private selectedRectangle As System.Drawing.Rectangle
    Private PictureBox1 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Stores frm in the one field matched by its Name; unmatched names change nothing, and the
    ''' result is always Nothing.
    ''' </summary>
    Public Function Instance(ByVal frm As Form)
        If (frm.Name = "QZFQZF") Then
            _frmSJ = frm
        ElseIf (frm.Name = "QRTXM") Then
            _frmPL = frm
        ElseIf (frm.Name = "WSJT") Then
            _frmPW = frm
        End If

        Instance = Nothing
    End Function

    ''' <summary>
    ''' Passing 0 to GetDC yields the device context of the whole screen.
    ''' </summary>
    <DllImportAttribute("user32", EntryPoint:="GetDC", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function GetWindowDC(ByVal p0 As Integer) As Integer
    End Function

    <System.Runtime.InteropServices.DllImport("gdi32.dll", EntryPoint:="GetPixel", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Public Shared Function GetPixel(ByVal hdc As Int32, ByVal nXPos As Int32, ByVal nYPos As Int32) As Int32
    End Function

    <DllImportAttribute("user32.dll", EntryPoint:="ReleaseDC", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function ReleaseWindowDC(ByVal p0 As Integer, ByVal p1 As Integer) As Integer
    End Function


    ''' <summary>
    ''' x and y are screen coordinates; the result is a Win32 COLORREF with red in the low byte.
    ''' </summary>
    Public Function GetPixelColorValue(ByVal x As Integer, ByVal y As Integer) As Integer
        Dim wdc As Integer = GetWindowDC(0)
        Dim pixelValue As Integer = GetPixel(wdc, x, y)
        ' Each call releases its own device context, so repeated reads do not accumulate handles.
        ReleaseWindowDC(0, wdc)
        Return pixelValue
    End Function

End Class
