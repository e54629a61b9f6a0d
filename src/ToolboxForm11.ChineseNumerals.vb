' Converts a short ordinal string into an integer from 0 to 99 by matching single characters
' against text fetched by key from ResourceLoader.StringResources or LookupText. Four resource
' strings are first stripped out, and then the remaining length, from one to three characters,
' selects a pattern. Across all the Switch tables, the nine characters under keys 29520 through
' 29628 count as 1 through 9, and the character under 29440 acts as ten. Any input the patterns do
' not cover returns 0, including empty input and input longer than three characters after
' stripping.
Partial Public Class ToolboxForm11
    Inherits Form

    Public Shared Function 中文序号转数值(S As String)
        S = Trim(S)
        ' The four strings are removed wherever they occur, not only at the ends, so they never
        ' count toward the length tests below.
        S = Replace(S, ResourceLoader.StringResources.GetString(109594), "")
        S = Replace(S, CStr(LookupText(71302)), "")
        S = Replace(S, CStr(LookupText(10830)), "")
        S = Replace(S, ResourceLoader.StringResources.GetString(17132), "")
        ' Aa0 accumulates the result, and Bb0 holds the units digit in the two-digit patterns.
        Dim Aa0 As Integer = 0
        Dim Bb0 As Integer = 0
        Dim Ss As String = ""
        If Len(S) = 1 Then
            ' When no condition matches, Switch returns Nothing, which converts to 0 here. A lone
            ' ten character yields 10.
            Aa0 = Switch(S = CStr(LookupText(29520)), 1, S = CStr(LookupText(29532)), 2, S = ResourceLoader.StringResources.GetString(29550), 3, S = ResourceLoader.StringResources.GetString(29562), 4, S = CStr(LookupText(29574)), 5, S = CStr(LookupText(29586)), 6, S = ResourceLoader.StringResources.GetString(29604), 7, S = ResourceLoader.StringResources.GetString(29616), 8, S = ResourceLoader.StringResources.GetString(29628), 9, S = CStr(LookupText(29440)), 10)
        End If
        ' This is the ten-then-digit form: the digit plus 10, so a digit of 4 gives 14.
        If Len(S) = 2 Then
            If Mid(S, 1, 1) = ResourceLoader.StringResources.GetString(29440) Then
                Ss = Mid(S, 2, 1)
                Aa0 = Switch(Ss = CStr(LookupText(29520)), 1, Ss = ResourceLoader.StringResources.GetString(29532), 2, Ss = CStr(LookupText(29550)), 3, Ss = ResourceLoader.StringResources.GetString(29562), 4, Ss = CStr(LookupText(29574)), 5, Ss = CStr(LookupText(29586)), 6, Ss = ResourceLoader.StringResources.GetString(29604), 7, Ss = ResourceLoader.StringResources.GetString(29616), 8, Ss = CStr(LookupText(29628)), 9)
                Aa0 = Aa0 + 10
            End If
        End If
        ' This is the digit-then-ten form: the digit times 10, so 3 gives 30. If both characters
        ' are the ten character, this block runs after the previous one and overwrites its 10 with
        ' 0 times 10, which is 0.
        If Len(S) = 2 Then
            If Mid(S, 2, 1) = ResourceLoader.StringResources.GetString(29440) Then
                Ss = Mid(S, 1, 1)
                Aa0 = Switch(Ss = CStr(LookupText(29520)), 1, Ss = ResourceLoader.StringResources.GetString(29532), 2, Ss = CStr(LookupText(29550)), 3, Ss = CStr(LookupText(29562)), 4, Ss = ResourceLoader.StringResources.GetString(29574), 5, Ss = CStr(LookupText(29586)), 6, Ss = ResourceLoader.StringResources.GetString(29604), 7, Ss = ResourceLoader.StringResources.GetString(29616), 8, Ss = ResourceLoader.StringResources.GetString(29628), 9)
                Aa0 = Aa0 * 10
            End If
        End If
        If Len(S) = 2 Then
            ' This applies only when both characters appear in the set string under key 109600.
            ' The result is the first digit times 10 plus the second, so 2 and 5 give 25.
            If InStr(ResourceLoader.StringResources.GetString(109600), Mid(S, 1, 1), CompareMethod.Binary) > 0 AndAlso InStr(ResourceLoader.StringResources.GetString(109600), Mid(S, 2, 1), CompareMethod.Binary) > 0 Then
                Ss = Mid(S, 1, 1)
                Aa0 = Switch(Ss = ResourceLoader.StringResources.GetString(29520), 1, Ss = ResourceLoader.StringResources.GetString(29532), 2, Ss = ResourceLoader.StringResources.GetString(29550), 3, Ss = CStr(LookupText(29562)), 4, Ss = ResourceLoader.StringResources.GetString(29574), 5, Ss = CStr(LookupText(29586)), 6, Ss = CStr(LookupText(29604)), 7, Ss = CStr(LookupText(29616)), 8, Ss = CStr(LookupText(29628)), 9)
                Aa0 = Aa0 * 10
                Ss = Mid(S, 2, 1)
                Bb0 = Switch(Ss = CStr(LookupText(29520)), 1, Ss = ResourceLoader.StringResources.GetString(29532), 2, Ss = CStr(LookupText(29550)), 3, Ss = ResourceLoader.StringResources.GetString(29562), 4, Ss = CStr(LookupText(29574)), 5, Ss = CStr(LookupText(29586)), 6, Ss = ResourceLoader.StringResources.GetString(29604), 7, Ss = ResourceLoader.StringResources.GetString(29616), 8, Ss = ResourceLoader.StringResources.GetString(29628), 9)
                Aa0 = Aa0 + Bb0
            End If
        End If
        If Len(S) = 3 Then
            ' InStr must find the ten character exactly in the middle. Then digits 3 and 5 give 3
            ' times 10 plus 5, which is 35.
            If InStr(S, ResourceLoader.StringResources.GetString(29440), CompareMethod.Binary) = 2 Then
                Ss = Mid(S, 1, 1)
                Aa0 = Switch(Ss = ResourceLoader.StringResources.GetString(29520), 1, Ss = ResourceLoader.StringResources.GetString(29532), 2, Ss = CStr(LookupText(29550)), 3, Ss = ResourceLoader.StringResources.GetString(29562), 4, Ss = ResourceLoader.StringResources.GetString(29574), 5, Ss = ResourceLoader.StringResources.GetString(29586), 6, Ss = ResourceLoader.StringResources.GetString(29604), 7, Ss = CStr(LookupText(29616)), 8, Ss = ResourceLoader.StringResources.GetString(29628), 9)
                Aa0 = Aa0 * 10
                Ss = Mid(S, 3, 1)
                Bb0 = Switch(Ss = CStr(LookupText(29520)), 1, Ss = ResourceLoader.StringResources.GetString(29532), 2, Ss = ResourceLoader.StringResources.GetString(29550), 3, Ss = ResourceLoader.StringResources.GetString(29562), 4, Ss = ResourceLoader.StringResources.GetString(29574), 5, Ss = CStr(LookupText(29586)), 6, Ss = CStr(LookupText(29604)), 7, Ss = ResourceLoader.StringResources.GetString(29616), 8, Ss = ResourceLoader.StringResources.GetString(29628), 9)
                Aa0 = Aa0 + Bb0
            End If
        End If
        Return Aa0
    End Function

End Class
