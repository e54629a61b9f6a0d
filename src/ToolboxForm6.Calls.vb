''' <summary>What ToolboxForm6 lacked in every file: a constructor that calls the designer's
''' InitializeComponent and wires the handlers its files hold, and the two calls its page-break
''' code makes under names no file declared (a page break's row, a key count).</summary>
Partial Public Class ToolboxForm6

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf OnFormLoad2
        AddHandler Shown, AddressOf OnFormShown
        AddHandler FormClosing, AddressOf OnFormClosing
        AddHandler FirstInputScrollBar.Scroll, AddressOf OnStartValueScroll
        AddHandler FirstTextScroll.Scroll, AddressOf OnFirstTextScroll
        AddHandler EndValueScroll.Scroll, AddressOf OnEndValueScroll
        AddHandler SecondTextScroll.Scroll, AddressOf OnSecondTextScroll
    End Sub

    Private Shared Function GetRangeRow(ByVal cell As Microsoft.Office.Interop.Excel.Range) As Integer
        Return cell.Row
    End Function

    Private Shared Function GetKeyCount(ByVal keys As ICollection(Of String)) As Integer
        Return keys.Count
    End Function
End Class
