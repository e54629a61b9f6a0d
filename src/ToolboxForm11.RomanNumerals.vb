' Converts Roman numeral text to an integer, derives a count string from a text's first character
' and its ends, and merges comma-separated numbers into runs joined by a looked-up separator. All
' three methods take their marker strings from LookupText by index and share no state, so they can
' be called in any order.
Partial Public Class ToolboxForm11
    Inherits System.Windows.Forms.Form


'罗马文字识别为数字
Public Shared Function 罗马字符转数值(ByVal S As String)
    S = Trim(S)
    S = Replace(S, "ⅣⅩⅬ", "")
    S = Replace(S, "ⅣⅩC", "")
    S = Replace(S, "IVXL", "")
    S = Replace(S, "IVXC", "")
    Dim Roman As New Dictionary(Of String, Integer)
    Dim A As String = ""
    Dim N1 As Integer = 0
    Dim N0 As Integer = 0
    S = UCase(S)
    ' Only when S occurs inside the looked-up string does Switch swap it for the matching
    ' replacement text before parsing.
    If InStr(CStr(LookupText(109622)), S) > 0 Then
        S = CStr(Switch(S = CStr(LookupText(109650)), "I",
                        S = CStr(LookupText(109662)), LookupText(109668),
                        S = CStr(LookupText(109676)), LookupText(109682),
                        S = CStr(LookupText(109692)), LookupText(109698),
                        S = CStr(LookupText(109706)), "V",
                        S = CStr(LookupText(109718)), LookupText(109724),
                        S = CStr(LookupText(109732)), LookupText(109738),
                        S = CStr(LookupText(109748)), LookupText(109754),
                        S = CStr(LookupText(109766)), LookupText(109772),
                        S = CStr(LookupText(109780)), "X",
                        S = CStr(LookupText(109786)), LookupText(109792),
                        S = CStr(LookupText(109800)), LookupText(109806)))
    End If
    Roman("I") = 1
    Roman("V") = 5
    Roman("X") = 10
    Roman("L") = 50
    Roman("C") = 100
    Roman("D") = 500
    Roman("M") = 1000
    ' Each character except the last is subtracted when smaller than its successor, otherwise
    ' added, and the last is always added; "XIV" gives +10, -1, then +5 for 14. Any character
    ' outside the seven keys makes Item throw.
    Dim N2 As Integer = S.Length - 1
    Dim N As Integer = 1
    Do While N <= N2
        A = Mid(S, N, 1)
        N1 = Roman.Item(A)
        If N1 < Roman.Item(Mid(S, N + 1, 1)) Then
            N0 = N0 - N1
        Else
            N0 += N1
        End If
        N += 1
    Loop
    N0 += Roman.Item(Mid(S, S.Length, 1))
    Return N0
End Function

Private Function ExtractNumberPart(ByVal A As String, ByVal B As Integer, ByVal E As Integer) As String
    Dim S As String
    Dim N As Integer
    Dim N1 As Integer
    S = ""
    N = 0
    ' Length difference after removal, which equals the occurrence count when the marker is one
    ' character.
    N1 = Len(A) - Len(Replace(A, CStr(LookupText(29170)), ""))
    ' Mode B=1 inspects only the first character; a digit gives N1+2 when E is 1 or N1+1 when E is
    ' 2.
    If B = 1 Then
        S = Mid(A, 1, 1)
        If InStr(CStr(LookupText(109958)), S) > 0 Then N = 1
        If InStr(CStr(LookupText(109622)), S) > 0 Then N = 1
        If InStr(CStr(LookupText(109982)), S) > 0 Then N = 1
        If IsNumeric(S) Then
            If E = 1 Then N = N1 + 2
            If E = 2 Then N = N1 + 1
        End If
    End If
    If B = 2 Then N = N1 + 1
    If B = 3 Then N = N1
    ' A two-character marker at either end overrides every earlier result with -1.
    If Strings.Left(A, 2) = CStr(LookupText(9198)) OrElse Strings.Left(A, 2) = CStr(LookupText(10608)) OrElse Strings.Right(A, 2) = CStr(LookupText(9198)) OrElse Strings.Right(A, 2) = CStr(LookupText(10608)) Then
        N = -1
    End If
    Return CStr(N)
End Function

'将逗号分隔的连续数字合并为区间
Public Shared Function MergeStr(ByVal S As String) As String
    Dim arrStr() As String
    Dim iMax As Integer
    Dim i As Integer
    Dim B As String = ""
    Dim c As String = ""
    Dim DG As Integer = 0
    If S = "" Or S = "," Then
        MergeStr = ""
        Exit Function
    End If
    ' Empty entries are skipped.
    arrStr = S.Split(","c)
    iMax = arrStr.Length - 1
    For i = 0 To iMax
        If arrStr(i) <> "" Then
            c = B
            ' c becomes the last comma group of B, so only the newest run is compared.
            DG = InStrRev(c, ",")
            If DG > 0 Then
                c = Strings.Right(c, Len(c) - DG)
            End If
            If InStr(c, CStr(LookupText(12522))) <> 0 Then
                c = Strings.Right(c, Len(c) - InStr(c, CStr(LookupText(12522))))
                If Val(arrStr(i)) <> Val(c) + 1 Then
                    B = B & "," & arrStr(i)
                Else
                    ' Extends a run by replacing the text after its last separator; "1,2,3,5"
                    ' becomes "1", then 1 sep 2, then 1 sep 3, then "1 sep 3,5".
                    DG = InStrRev(B, CStr(LookupText(12522)))
                    B = Strings.Left(B, DG) & arrStr(i)
                End If
            ElseIf c = "" Then
                B = arrStr(i)
            ElseIf Val(arrStr(i)) <> Val(c) + 1 Then
                B = B & "," & arrStr(i)
            Else
                B = B & CStr(LookupText(12522)) & arrStr(i)
            End If
        End If
    Next
    MergeStr = B
End Function

End Class
