Imports EXCEL必备工具箱

Namespace Global.ExcelTools
Partial Module ExcelHelper

    ''' <summary>A tool window's close button.</summary>
    Public Sub CloseForm(ByVal form As Form)
        form.Close()
    End Sub

    ''' <summary>The key the mail password is kept under (8 characters, as DES takes).</summary>
    Private Const MailPasswordKey As String = "MailSet1"

    ''' <summary>The mail password as the mail settings keep it: DES through App.Encryption.StringCipher.</summary>
    Public Function EncryptText(ByVal text As String) As String
        Return App.Encryption.StringCipher.EncryptString(text, MailPasswordKey)
    End Function

    ''' <summary>The kept mail password back as typed.</summary>
    Public Function DecryptText(ByVal text As String) As String
        Return App.Encryption.StringCipher.DecryptString(text, MailPasswordKey)
    End Function

End Module
End Namespace
