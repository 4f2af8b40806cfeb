Imports System.Net.Mail

Module ModSmtp
    Public Function SmtpSendMail(ByVal address As String, ByVal subject As String, ByVal sto As String, ByVal sfrom As String, ByVal cc As String, ByVal bcc As String, ByVal body As String, ByVal imgfile As String, ByVal htmlfile As String, ByRef errmsg As String, ByVal user As String, ByVal password As String) As Integer
        errmsg = ""

        ' An address like "host:587" splits into the host and 587; without a colon the whole
        ' string is the host and the port stays 25.
        Dim sp_addr_string() As String = Split(address, ":")

        Dim port As Integer = 25

        If sp_addr_string.Length > 1 Then
            address = sp_addr_string(0)
            Try
                ' A non-numeric port such as "host:abc" falls back to 25 instead of failing the
                ' send.
                port = CInt(sp_addr_string(1))
            Catch ex As Exception
                port = 25
            End Try
        End If


        ' Declared outside the Try so the Catch can dispose it if building or sending fails
        ' partway.
        Dim msg As MailMessage = Nothing
        Try
            msg = New MailMessage(sfrom, sto, subject, body)
            If cc <> "" Then
                msg.CC.Add(cc)
            End If
            If bcc <> "" Then
                msg.Bcc.Add(bcc)
            End If

            Dim aImg As Attachment, attachment As Attachment

            If imgfile <> "" Then
                aImg = New Attachment(imgfile)
                msg.Attachments.Add(aImg)
            End If

            If htmlfile <> "" Then
                attachment = New Attachment(htmlfile)
                msg.Attachments.Add(attachment)
            End If

            Dim smtp As SmtpClient = New SmtpClient(address, port)

            ' With an empty user, the client sends anonymously, unencrypted, with the default
            ' timeout.
            If user <> "" Then
                smtp.Credentials = New System.Net.NetworkCredential(user, password)
                ' The login and the message go only over an encrypted connection (STARTTLS).
                smtp.EnableSsl = True
                ' 120000 milliseconds is two minutes.
                smtp.Timeout = 120000
            End If

            smtp.Send(msg)
            msg.Dispose()
        Catch e As Exception
            errmsg = e.Message
            If Not msg Is Nothing Then msg.Dispose()
            Return 1
        End Try
        Return 0
    End Function
End Module
