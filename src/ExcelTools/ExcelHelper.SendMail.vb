Namespace Global.ExcelTools
Partial Module ExcelHelper

    ''' <summary>
    ''' Sends one message through the SMTP server kept by the mail settings (MailSetup: server,
    ''' port, SSL, sender, login, HTML). Returns the text the payslip mailer (ToolboxForm10) reads: the
    ''' "not set up" marker (text 11658) when no server or sender is kept, the "sent" marker (text
    ''' 11682) when the server took the message, else the error's text.
    ''' </summary>
    Public Function SendMail(ByVal subject As String, ByVal body As String, ByVal mailTo As String, ByVal cc As String, ByVal bcc As String, ByVal attachment As String) As String
        Dim setting = Function(id As Integer) ReadSetting(CStr(GetResourceString(id)))
        If setting(385826) = "" OrElse setting(385896) = "" Then Return CStr(GetResourceString(11658))
        Try
            Using message As New Net.Mail.MailMessage(), client As New Net.Mail.SmtpClient(setting(385826))
                message.From = New Net.Mail.MailAddress(setting(385896), setting(385922))
                message.To.Add(mailTo)
                If cc <> "" Then message.CC.Add(cc)
                If bcc <> "" Then message.Bcc.Add(bcc)
                message.Subject = subject
                message.Body = body
                message.IsBodyHtml = setting(10788) = ""
                If attachment <> "" Then message.Attachments.Add(New Net.Mail.Attachment(attachment))
                If Val(setting(384410)) > 0 Then client.Port = CInt(Val(setting(384410)))
                client.EnableSsl = setting(384536) <> ""
                If setting(384882) = "" Then client.Credentials = New Net.NetworkCredential(setting(385850), DecryptText(setting(385980)))
                client.Send(message)
            End Using
            Return CStr(GetResourceString(11682))
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function


    ''' <summary>
    ''' The record of an insertion (ToolboxForm2's title rows): the workbook and sheet it was made
    ''' in, and per sheet (1-based, slot 0 unused) its name and the addresses of the rows put in.
    ''' </summary>
    Partial Public Class UndoRecord
        Public Enum SheetVisibility
            Value2 = 2
        End Enum

        Public Structure SheetInfo
            Public Visibility As SheetVisibility
            Public Name As String
            Public Addresses As String()
        End Structure

        Public Shared CurrentWorkbook As Excel.Workbook
        Public Shared CurrentSheet As Excel.Worksheet
        Public Shared SheetInfos As SheetInfo()
    End Class
End Module
End Namespace
