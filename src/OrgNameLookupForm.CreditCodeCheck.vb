Partial Public Class OrgNameLookupForm

    ''' <summary>
    ''' Checks an 18-character unified social credit code: its characters and its last (check)
    ''' character, computed from the first 17 with the weights 3^i mod 31. A valid code comes back
    ''' upper-cased as it is (so its first two characters still tell its kind: "12" is a public
    ''' institution); an invalid one gives the reason.
    ''' </summary>
    Private Function TYDM(ByVal code As String) As String
        Const chars As String = "0123456789ABCDEFGHJKLMNPQRTUWXY"
        code = UCase(Trim(code))
        If code.Length <> 18 Then Return "代码长度不是18位"
        Dim sum As Integer = 0, weight As Integer = 1
        For i As Integer = 0 To 16
            Dim v As Integer = chars.IndexOf(code(i))
            If v < 0 Then Return "代码含有无效字符"
            sum += v * weight
            weight = weight * 3 Mod 31
        Next
        Dim check As Char = chars((31 - sum Mod 31) Mod 31)
        If code(17) <> check Then Return "校验码错误，应为" & check
        Return code
    End Function
End Class
