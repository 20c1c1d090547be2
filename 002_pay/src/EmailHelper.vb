Option Strict Off
Option Explicit On
Imports System.Net.Mail

Namespace Global._CYRETIACommon
    ''' <summary>
    ''' Sends mail through the SMTP server named by My.Settings.SmtpHost and SmtpPort.
    ''' </summary>
    Public Class EmailHelper
        ''' <summary>
        ''' Sends one message with one attached file. True when the server accepted it; any failure
        ''' (no server, refused address, missing file) gives False.
        ''' </summary>
        Public Function SendMailOneAttachment_PAY(ByVal ToEmail As String, ByVal FromEmail As String, ByVal FromName As String, ByVal AttachmentPath As String, ByVal Subject As String, ByVal Body As String, ByVal Timeout As Integer) As Boolean
            Try
                Using mail As New MailMessage(New MailAddress(FromEmail, FromName), New MailAddress(ToEmail))
                    mail.Subject = Subject
                    mail.Body = Body
                    mail.Attachments.Add(New Attachment(AttachmentPath))
                    Using smtp As New SmtpClient(pay.My.Settings.SmtpHost, pay.My.Settings.SmtpPort)
                        smtp.Timeout = Timeout
                        smtp.Send(mail)
                    End Using
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class
End Namespace
