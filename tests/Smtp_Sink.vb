Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Test helper: an SMTP server on 127.0.0.1 that accepts one mail and keeps its DATA.
''' </summary>
Public Class Smtp_Sink
    ''' <summary>
    ''' Port 0 lets the system choose a free loopback port, which Port reads back once the listener
    ''' has started.
    ''' </summary>
    Private ReadOnly Ecoute As New TcpListener(IPAddress.Loopback, 0)
    Private ReadOnly Tache As Threading.Tasks.Task(Of String)

    Public Sub New()
        ' Start must run before the task, because AcceptTcpClient throws on a listener that has
        ' not been started.
        Ecoute.Start()
        Tache = Threading.Tasks.Task.Run(AddressOf Recevoir)
    End Sub

    Public ReadOnly Property Port() As Integer
        Get
            Return CType(Ecoute.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Public Function Message(ByVal Delai As Integer) As String
        ' Waits up to Delai milliseconds and returns Nothing if the session has not ended by QUIT
        ' or disconnect. If Recevoir failed, Wait rethrows the fault as an AggregateException.
        If Tache.Wait(Delai) Then Return Tache.Result
        Return Nothing
    End Function

    Private Function Recevoir() As String
        Using Client As TcpClient = Ecoute.AcceptTcpClient(), Flux As NetworkStream = Client.GetStream(),
              Lecteur As New IO.StreamReader(Flux), Ecrivain As New IO.StreamWriter(Flux)
            ' CRLF endings and AutoFlush send each reply to the client as soon as it is written.
            Ecrivain.NewLine = vbCrLf
            Ecrivain.AutoFlush = True
            Ecrivain.WriteLine("220 localhost")
            Dim Donnees As New Text.StringBuilder
            Do
                Dim Ligne As String = Lecteur.ReadLine()
                If Ligne Is Nothing Then Exit Do
                Dim Commande As String = Ligne.ToUpperInvariant()
                ' Commands match by prefix and ignore case. Any other command, such as MAIL or
                ' RCPT, gets 250.
                If Commande.StartsWith("EHLO") Or Commande.StartsWith("HELO") Then
                    Ecrivain.WriteLine("250 localhost")
                ElseIf Commande.StartsWith("DATA") Then
                    Ecrivain.WriteLine("354 go")
                    Do
                        Ligne = Lecteur.ReadLine()
                        ' A lone dot or a closed stream ends the message body. Lines are kept as
                        ' received, and a second DATA appends to the first.
                        If Ligne Is Nothing OrElse Ligne = "." Then Exit Do
                        Donnees.AppendLine(Ligne)
                    Loop
                    Ecrivain.WriteLine("250 ok")
                ElseIf Commande.StartsWith("QUIT") Then
                    Ecrivain.WriteLine("221 bye")
                    Exit Do
                Else
                    Ecrivain.WriteLine("250 ok")
                End If
            Loop
            ' Only one connection is served, and the listener stops after it.
            Ecoute.Stop()
            Return Donnees.ToString()
        End Using
    End Function
End Class
