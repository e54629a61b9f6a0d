' Stand-in for Excel's interop library, written for this project (the host program can't be had):
' what a worksheet holds for one cell, rectangular areas and A1 address text.
Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>One cell: its value, its formula text (kept, never evaluated) and its formats by name
    ''' ("NumberFormat", "Font.Bold", "Interior.Color", "Border.9.LineStyle", ...).</summary>
    Friend Class CellData
        Public Value As Object
        Public Formula As String
        Public Style As New Dictionary(Of String, Object)
        ''' <summary>Font settings of single characters (0-based index), as Characters(Start, Length).Font sets them.</summary>
        Public CharFonts As Dictionary(Of Integer, Dictionary(Of String, Object))

        Public ReadOnly Property HasContent As Boolean
            Get
                Return Value IsNot Nothing OrElse Formula IsNot Nothing
            End Get
        End Property

        Public ReadOnly Property IsBlank As Boolean
            Get
                Return Not HasContent AndAlso Style.Count = 0 AndAlso CharFonts Is Nothing
            End Get
        End Property

        Public Function Clone() As CellData
            Dim copy As New CellData With {.Value = Value, .Formula = Formula, .Style = New Dictionary(Of String, Object)(Style)}
            If CharFonts IsNot Nothing Then
                copy.CharFonts = New Dictionary(Of Integer, Dictionary(Of String, Object))
                For Each pair In CharFonts
                    copy.CharFonts(pair.Key) = New Dictionary(Of String, Object)(pair.Value)
                Next
            End If
            Return copy
        End Function
    End Class

    ''' <summary>A rectangle of cells, rows R1..R2 and columns C1..C2 (1-based, inclusive).</summary>
    Friend Structure Area
        Public R1, C1, R2, C2 As Integer

        Public Sub New(r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            Me.R1 = Math.Min(r1, r2) : Me.R2 = Math.Max(r1, r2)
            Me.C1 = Math.Min(c1, c2) : Me.C2 = Math.Max(c1, c2)
        End Sub

        Public ReadOnly Property Rows As Integer
            Get
                Return R2 - R1 + 1
            End Get
        End Property

        Public ReadOnly Property Cols As Integer
            Get
                Return C2 - C1 + 1
            End Get
        End Property

        Public Function Contains(r As Integer, c As Integer) As Boolean
            Return r >= R1 AndAlso r <= R2 AndAlso c >= C1 AndAlso c <= C2
        End Function

        Public Function Intersects(o As Area) As Boolean
            Return o.R1 <= R2 AndAlso o.R2 >= R1 AndAlso o.C1 <= C2 AndAlso o.C2 >= C1
        End Function

        Public Function Intersect(o As Area) As Area
            Return New Area(Math.Max(R1, o.R1), Math.Max(C1, o.C1), Math.Min(R2, o.R2), Math.Min(C2, o.C2))
        End Function
    End Structure

    Friend Module XlText
        Public Const MaxRows As Integer = 1048576
        Public Const MaxCols As Integer = 16384

        Public Function IsMissing(o As Object) As Boolean
            Return o Is Nothing OrElse TypeOf o Is System.Reflection.Missing
        End Function

        Public Function Key(r As Integer, c As Integer) As Long
            Return (CLng(r) << 14) Or CLng(c - 1)
        End Function

        Public Function KeyRow(k As Long) As Integer
            Return CInt(k >> 14)
        End Function

        Public Function KeyCol(k As Long) As Integer
            Return CInt(k And 16383) + 1
        End Function

        Public Function ColumnLetters(c As Integer) As String
            Dim s = ""
            While c > 0
                Dim m = (c - 1) Mod 26
                s = ChrW(65 + m) & s
                c = (c - 1) \ 26
            End While
            Return s
        End Function

        Public Function ColumnNumber(letters As String) As Integer
            Dim n = 0
            For Each ch In letters.ToUpperInvariant()
                n = n * 26 + (AscW(ch) - 64)
            Next
            Return n
        End Function

        Private ReadOnly RefPart As New Regex("^\$?([A-Za-z]{1,3})?\$?([0-9]+)?$")

        ''' <summary>Reads one reference such as "A1", "$B$2:C5", "A:C", "3:5" or "B" into an area.</summary>
        Public Function ParseArea(text As String) As Area
            Dim parts = text.Trim().Split(":"c)
            Dim r1 = 0, c1 = 0, r2 = 0, c2 = 0
            ParseRef(parts(0), r1, c1)
            If parts.Length > 1 Then ParseRef(parts(1), r2, c2) Else r2 = r1 : c2 = c1
            If r1 = 0 AndAlso r2 = 0 Then r1 = 1 : r2 = MaxRows
            If c1 = 0 AndAlso c2 = 0 Then c1 = 1 : c2 = MaxCols
            If r1 = 0 OrElse r2 = 0 OrElse c1 = 0 OrElse c2 = 0 Then Throw New ArgumentException("Not a cell reference: " & text)
            Return New Area(r1, c1, r2, c2)
        End Function

        Private Sub ParseRef(text As String, ByRef r As Integer, ByRef c As Integer)
            Dim m = RefPart.Match(text.Trim())
            If Not m.Success OrElse text.Trim() = "" Then Throw New ArgumentException("Not a cell reference: " & text)
            If m.Groups(1).Success Then c = ColumnNumber(m.Groups(1).Value)
            If m.Groups(2).Success Then r = Integer.Parse(m.Groups(2).Value, CultureInfo.InvariantCulture)
            If r > MaxRows OrElse c > MaxCols Then Throw New ArgumentException("Not a cell reference: " & text)
        End Sub

        Public Function AreaAddress(a As Area, rowAbs As Boolean, colAbs As Boolean) As String
            Dim rp = If(rowAbs, "$", ""), cp = If(colAbs, "$", "")
            If a.C1 = 1 AndAlso a.C2 = MaxCols Then Return rp & a.R1 & ":" & rp & a.R2
            If a.R1 = 1 AndAlso a.R2 = MaxRows Then Return cp & ColumnLetters(a.C1) & ":" & cp & ColumnLetters(a.C2)
            Dim first = cp & ColumnLetters(a.C1) & rp & a.R1
            If a.R1 = a.R2 AndAlso a.C1 = a.C2 Then Return first
            Return first & ":" & cp & ColumnLetters(a.C2) & rp & a.R2
        End Function

        ''' <summary>A value as Excel keeps it: whole and decimal numbers become Double, text that reads as a
        ''' number becomes that number (as typing it would), unless asText.</summary>
        Public Function Normalize(v As Object, asText As Boolean) As Object
            If v Is Nothing OrElse TypeOf v Is DBNull OrElse TypeOf v Is System.Reflection.Missing Then Return Nothing
            Select Case Type.GetTypeCode(v.GetType())
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return Convert.ToDouble(v, CultureInfo.InvariantCulture)
                Case TypeCode.Char
                    Return v.ToString()
                Case TypeCode.String
                    Dim s = CStr(v)
                    If s = "" Then Return Nothing
                    Dim d As Double
                    ' Only text that parses as a plain number in the invariant culture, with no
                    ' spaces around it, becomes a number. Excel, acting as if the text were typed,
                    ' also turns date, percentage and currency text into values, and it reads
                    ' numbers by the system locale.
                    If Not asText AndAlso s.Trim() = s AndAlso Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return d
                    Return s
            End Select
            If v.GetType().IsEnum Then Return Convert.ToDouble(v, CultureInfo.InvariantCulture)
            Return v
        End Function

        ''' <summary>A value as text, in the General format.</summary>
        Public Function GeneralText(v As Object) As String
            If v Is Nothing Then Return ""
            If TypeOf v Is Double Then Return CDbl(v).ToString("G15", CultureInfo.InvariantCulture)
            If TypeOf v Is Boolean Then Return If(CBool(v), "TRUE", "FALSE")
            If TypeOf v Is Date Then Return CDate(v).ToString("yyyy/M/d", CultureInfo.InvariantCulture)
            Return v.ToString()
        End Function

        ''' <summary>A value shown in a number format: Text of a cell.</summary>
        Public Function FormatValue(v As Object, numberFormat As String) As String
            If v Is Nothing Then Return ""
            If String.IsNullOrEmpty(numberFormat) OrElse numberFormat = "General" OrElse numberFormat = "@" OrElse TypeOf v Is String Then Return GeneralText(v)
            Try
                ' Only the first section of the format is used, so negative numbers and zero never
                ' get their own sections as they do in Excel. Quotes and backslashes are stripped
                ' rather than marking literal text. Any format that the VB Format function rejects
                ' falls back to General text.
                Dim fmt = numberFormat.Split(";"c)(0).Replace("""", "").Replace("\", "")
                If TypeOf v Is Date Then Return Format(CDate(v), fmt.Replace("m", "M").Replace("AM/PM", "tt").Replace("h:MM", "h:mm").Replace("H:MM", "H:mm"))
                If TypeOf v Is Double Then Return Format(CDbl(v), fmt)
            Catch ex As FormatException
            End Try
            Return GeneralText(v)
        End Function
    End Module

End Namespace
