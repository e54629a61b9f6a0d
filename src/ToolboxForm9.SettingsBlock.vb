' Turns a three-part text value into a byte block of three integer pairs, each a value followed by
' its divisor, using separator strings from a shared string table reached through LookupString.
Partial Class ToolboxForm9
    Inherits System.Windows.Forms.Form

    Private Function BuildSettingsBlock(ByVal text As String) As Byte()
        Dim block As Byte() = New Byte(24) {}
        Dim leadingValue As Integer = 0
        Dim middleValue As Integer = 0
        Dim scaledValue As Integer = 0
        Dim firstPos As Integer = 0
        Dim secondPos As Integer = 0
        Dim scale As Integer = 10000000
        Dim tail As String

        ' A Nothing input skips both strip steps, InStr then returns 0, and every value stays
        ' zero.
        If text IsNot Nothing Then
            text = text.Replace(CStr(LookupString(37896)), "")
        End If
        If text IsNot Nothing Then
            text = text.Replace(CStr(LookupString(5236)), "")
        End If

        firstPos = InStr(text, CStr(LookupString(37902)))
        secondPos = InStr(text, CStr(LookupString(19512)))

        If firstPos > 0 Then
            ' CInt throws on non-numeric text, so each part before a separator must parse.
            leadingValue = CInt(Microsoft.VisualBasic.Strings.Left(text, firstPos - 1))
            If secondPos > 0 AndAlso secondPos > firstPos Then
                middleValue = CInt(Mid(text, firstPos + 1, secondPos - firstPos - 1))
                If Microsoft.VisualBasic.Strings.Right(text, 1) = CStr(LookupString(21728)) Then
                    ' The tail leaves out the final terminator character; a tail of 12.5 gives
                    ' 125000000, and tails above about 214.748 overflow Int32.
                    tail = Mid(text, secondPos + 1, Len(text) - secondPos - 1)
                    scaledValue = CInt(scale * CDbl(tail))
                End If
            End If
        End If

        ' Six 4-byte integers in platform byte order fill offsets 0 to 23.
        Array.Copy(BitConverter.GetBytes(leadingValue), 0, block, 0, 4)
        Array.Copy(BitConverter.GetBytes(1), 0, block, 4, 4)
        Array.Copy(BitConverter.GetBytes(middleValue), 0, block, 8, 4)
        Array.Copy(BitConverter.GetBytes(1), 0, block, 12, 4)
        Array.Copy(BitConverter.GetBytes(scaledValue), 0, block, 16, 4)
        Array.Copy(BitConverter.GetBytes(scale), 0, block, 20, 4)
        Return block
    End Function

    Friend Shared Function LookupString(ByVal id As Integer) As Object
        Return ResourceStrings.StringTable.MNqA3mNKj59(id)
    End Function

End Class
