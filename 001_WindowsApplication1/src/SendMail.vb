Imports System.Net
Imports System.Net.Mail

''' <summary>
''' Sends a mail through the user's SMTP server: "host" or "host:port" (25 by default). STARTTLS is
''' asked for on the submission port 587. Returns False on any failure.
''' </summary>
Public Module SendMail
    Public Function Envoyer_Mail(ByVal Smtp As String, ByVal UserName As String, ByVal PassWord As String, ByVal Mail_From As String, ByVal Mail_To As String, ByVal Subject As String, ByVal Body As String, ByVal Attachment As String) As Boolean
        Try
            Dim Host As String = Smtp.Trim()
            Dim Port As Integer = 25
            If Host.Contains(":") Then
                Port = CInt(Host.Substring(Host.IndexOf(":") + 1))
                Host = Host.Substring(0, Host.IndexOf(":"))
            End If
            Using Message As New MailMessage(Mail_From, Mail_To, Subject, Body)
                If Attachment <> "" AndAlso IO.File.Exists(Attachment) Then
                    Message.Attachments.Add(New Attachment(Attachment))
                End If
                Using Client As New SmtpClient(Host, Port)
                    If UserName <> "" Then Client.Credentials = New NetworkCredential(UserName, PassWord)
                    Client.EnableSsl = (Port = 587)
                    Client.Send(Message)
                End Using
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Module
