' Sends HTML mail through System.Net.Mail in two ways. A bulk overload mails each recipient
' separately through one fixed host without credentials. A single-recipient overload loads SMTP
' settings into an isprov object and hands it, with the message, to the low-level overload, which
' builds and runs the SmtpClient. The single-recipient path shares state with the WriteUserFolder
' module: its altern field flips between two providers on each call, and its extendmails flag
' allows two further fallback attempts.
Imports System.Net.Mail
Public Class SendEmail
    ''' <summary>
    ''' Each address gets its own message with every non-empty fileList path attached. Because the
    ''' Try wraps the whole loop, the first failure shows a message box and skips the remaining
    ''' recipients.
    ''' </summary>
    Public Sub SendEmailMessage(ByVal strTo() As String, ByVal strSubject As String, ByVal strMessage As String, ByVal fileList() As String)
        Try
            For Each MailTo As String In strTo
                Using MsgMail As New MailMessage(New MailAddress(p_mail_from), New MailAddress(MailTo))
                    MsgMail.BodyEncoding = System.Text.Encoding.Default
                    MsgMail.Subject = strSubject.Trim
                    MsgMail.Body = strMessage.Trim & vbCrLf
                    MsgMail.Priority = MailPriority.High
                    MsgMail.IsBodyHtml = True
                    For Each file As String In fileList
                        If (file <> "") Then
                            Dim s As New Attachment(file)
                            MsgMail.Attachments.Add(s)
                        End If
                    Next
                    Dim Smtp As New SmtpClient
                    ' Fixed host, with no credentials or SSL set on the client.
                    Smtp.Host = "10.10.10.10"
                    Smtp.Send(MsgMail)
                End Using
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True once any attempt sends. Every error, including a malformed address, ends as
    ''' False without a message.
    ''' </summary>
    Public Function SendEmailMessage(ByVal strTo As String, ByVal strSubject As String, ByVal strMessage As String) As Boolean
        SendEmailMessage = False
        Try
            Dim isp As New isprov
            ' With two providers, calls alternate: altern 0 uses mail1 and sets 1, while altern 1
            ' uses mail2 and sets 0.
            If p_smtpuser2 <> "" Then
                ' 2 fournisseurs 
                'indiquer mail 1 ou 2 :smtpalt
                If WriteUserFolder.altern = 0 Then
                    isp.mail1()
                    WriteUserFolder.altern = 1
                Else
                    isp.mail2()
                    WriteUserFolder.altern = 0
                End If
            Else
                isp.smtpuser = p_smtpuser
                isp.smtpPassword = p_smtpPassword
                isp.smtpUrl = p_smtpUrl
                isp.smtpPort = p_smtpPort
                isp.isSsl = p_isSsl
            End If
            Dim MsgMail As New MailMessage(New MailAddress(p_mail_from), New MailAddress(strTo))
            MsgMail.BodyEncoding = System.Text.Encoding.Default
            MsgMail.Subject = strSubject.Trim
            MsgMail.Body = strMessage.Trim & vbCrLf
            MsgMail.Priority = MailPriority.Normal
            MsgMail.IsBodyHtml = True

            If Not SendEmailMessage(isp, MsgMail) Then
                ' Here altern = 1 means mail1 was just tried, so mail2 is the retry. After a mail2
                ' failure (altern 0) the code goes straight to the extendmails check, which tries
                ' prov2 and then prov1.
                If p_smtpuser2 <> "" And WriteUserFolder.altern = 1 Then
                    isp.mail2()
                    If SendEmailMessage(isp, MsgMail) Then Return True
                End If
                If WriteUserFolder.extendmails Then
                    isp.prov2()
                    If Not SendEmailMessage(isp, MsgMail) Then
                        SendEmailMessage = False
                        isp.prov1()
                        If Not SendEmailMessage(isp, MsgMail) Then
                            SendEmailMessage = False
                        Else
                            SendEmailMessage = True
                        End If
                    Else
                        SendEmailMessage = True
                    End If
                Else
                    SendEmailMessage = False
                End If
            Else
                SendEmailMessage = True
            End If
        Catch ex As Exception
            SendEmailMessage = False
        End Try
    End Function
    Public Function SendEmailMessage(ByVal cl As isprov, MailMsg As MailMessage) As Boolean
        SendEmailMessage = False
        Try
            Dim Smtp As New SmtpClient
            ' An empty port uses the client's default. A non-numeric port, or an isSsl text that
            ' CBool rejects, throws and yields False.
            If cl.smtpPort <> "" Then
                Smtp = New SmtpClient(cl.smtpUrl, CInt(cl.smtpPort))
            Else
                Smtp = New SmtpClient(cl.smtpUrl)
            End If
            Smtp.EnableSsl = CBool(cl.isSsl)
            Smtp.Credentials = New System.Net.NetworkCredential(cl.smtpuser, cl.smtpPassword)
            Smtp.Send(MailMsg)
            SendEmailMessage = True
        Catch ex As Exception
            SendEmailMessage = False
        End Try
    End Function
End Class
