Imports EXCEL必备工具箱
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace Global.App.Encryption
Module StringCipher
    '加密方法
    Function EncryptString(b As String, e As String) As String
        Dim m As New DESCryptoServiceProvider()
        '得到这个字符串的byte[]
        Dim n() As Byte = System.Text.Encoding.Default.GetBytes(b)

        '设置密钥和密钥向量
        m.Key = System.Text.Encoding.ASCII.GetBytes(e)
        ' Key and IV are both the ASCII bytes of e, and DES needs exactly 8 bytes, so e must be 8
        ' ASCII characters.
        m.IV = System.Text.Encoding.ASCII.GetBytes(e)
        Dim o As New MemoryStream()
        Dim t1 As New CryptoStream(o, m.CreateEncryptor(), CryptoStreamMode.Write)
        t1.Write(n, 0, n.Length)
        ' FlushFinalBlock pads the last block, so the ciphertext length is a multiple of 8 bytes.
        t1.FlushFinalBlock()
        Dim s As New StringBuilder()

        Dim y() As Byte = o.ToArray()
        For [As] As Integer = 0 To y.Length - 1
            Dim x As Byte = y([As])
            ' Each byte becomes two uppercase hex digits (10 becomes "0A"), so the result is twice
            ' the ciphertext length.
            s.AppendFormat("{0:X2}", x)
        Next
        Return s.ToString()
    End Function
    '解密方法
    Function DecryptString(b As String, e As String) As String
        Dim m As New DESCryptoServiceProvider()
        Dim n() As Byte
        Dim o, s As Integer
        '只有偶数个的字符才能转成byte[]数组
        Dim y As Integer = CInt(b.Length / 2 - 1)
        ReDim n(y)
        For o = 0 To y
            ' Each two-character pair is read as base 16, which reverses EncryptString's hex
            ' output.
            s = Convert.ToInt32(b.Substring(o * 2, 2), 16)
            n(o) = CByte(s)
        Next
        '设置密钥和密钥向量
        m.Key = System.Text.Encoding.ASCII.GetBytes(e)
        m.IV = System.Text.Encoding.ASCII.GetBytes(e)
        Dim x As New MemoryStream()
        Dim t1 As New CryptoStream(x, m.CreateDecryptor(), CryptoStreamMode.Write)
        t1.Write(n, 0, n.Length)
        t1.FlushFinalBlock()
        ' Decodes with Encoding.Default, the same encoding EncryptString used on the plaintext.
        Return System.Text.Encoding.Default.GetString(x.ToArray())
    End Function
End Module
End Namespace
