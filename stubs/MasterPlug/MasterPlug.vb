' STAND-IN: a plain stand-in for the master plug of a group (a device these machines lack).
' It is not the device's firmware. It listens for UDP frames on one address and port, answers the
' frames the manager and the download tool send, keeps a little state per plug (clock, mode and
' end time, configuration, calendar and smartphone pages written) and makes consumption from its
' own clock, so readings change over time. A plug given a route answers only through its relays;
' a pairing request finds a new plug (or, for order 0, an accessory) at its third poll.
' Start: mono MasterPlug.exe PORT [IP=127.0.0.1] [FIRMWARE=3.05] [STATE_FILE] [ROUTES]
' ROUTES: plug>relay1[>relay2] IDs in hex (low 32 bits of the MACs), comma separated,
' e.g. 9E000002>9E000001
Imports System.Net
Imports System.Net.Sockets

Public Module MasterPlug
    Private ReadOnly Epoque As New Date(2001, 1, 1)
    Private Decalage_Horloge As TimeSpan = TimeSpan.Zero
    Private Fw_Hi As Byte = 3
    Private Fw_Lo As Byte = 5
    Private ReadOnly Debut As Date = Date.Now.AddHours(-47)
    Private Fichier_Etat As String = ""
    Private Appairage As Integer
    Private Mac_Appairee As ULong
    Private ReadOnly Hasard As New Random()

    ''' <summary>
    ''' What the plug keeps for each ID it has been sent.
    ''' </summary>
    Public Class Prise
        Public Mode As Integer
        Public Fin_Mode As Date
        Public Param1 As Byte = 1
        Public Pages_Calendrier As Integer
        Public Pages_Smartphone As Integer
        Public Configurations As Integer
        Public Relais As New List(Of UInteger)
    End Class

    Public ReadOnly Prises As New Dictionary(Of UInteger, Prise)
    ''' <summary>
    ''' The last request received for each function code, as it came.
    ''' </summary>
    Public ReadOnly Trames As New Dictionary(Of Byte, Byte())

    Public Function Main(ByVal Args() As String) As Integer
        Dim Port As Integer = CInt(Args(0))
        Dim Adresse As IPAddress = IPAddress.Parse(If(Args.Length > 1, Args(1), "127.0.0.1"))
        If Args.Length > 2 Then
            Fw_Hi = CByte(Args(2).Split("."c)(0))
            Fw_Lo = CByte(Args(2).Split("."c)(1))
        End If
        If Args.Length > 3 Then Fichier_Etat = Args(3)
        If Args.Length > 4 Then
            For Each Route As String In Args(4).Split(","c)
                Dim Ids() As String = Route.Split(">"c)
                For k As Integer = 1 To Ids.Length - 1
                    Etat(Convert.ToUInt32(Ids(0), 16)).Relais.Add(Convert.ToUInt32(Ids(k), 16))
                Next
            Next
        End If
        Using Udp As New UdpClient(New IPEndPoint(Adresse, Port))
            Console.WriteLine("Master plug stand-in on " & Adresse.ToString & ":" & Port)
            Do
                Dim Source As New IPEndPoint(IPAddress.Any, 0)
                Dim Trame() As Byte = Udp.Receive(Source)
                Dim Reponse() As Byte = Repondre(Trame)
                Console.WriteLine("<- " & BitConverter.ToString(Trame))
                If Reponse IsNot Nothing Then
                    Udp.Send(Reponse, Reponse.Length, Source)
                    Console.WriteLine("-> " & BitConverter.ToString(Reponse))
                End If
                Ecrire_Etat()
            Loop
        End Using
    End Function

    Private Function Maintenant() As Date
        Return Date.Now + Decalage_Horloge
    End Function

    ''' <summary>
    ''' Quarter-hours from 2001-01-01 to the start of the hour of T.
    ''' </summary>
    Public Function GZ_Date(ByVal T As Date) As Integer
        Return CInt((New Date(T.Year, T.Month, T.Day, T.Hour, 0, 0) - Epoque).Ticks \ 9000000000L)
    End Function

    Private Function Somme(ByVal B() As Byte, ByVal De As Integer, ByVal A As Integer) As Integer
        Dim S As Integer = 0
        For i As Integer = De To A
            S += B(i)
        Next
        Return S And &HFFFF
    End Function

    ''' <summary>
    ''' Checksum (0xFFFF minus the byte sum from 2) and the 10 FF end, over a reply of Taille bytes.
    ''' </summary>
    Private Function Fermer(ByVal R() As Byte, ByVal Taille As Integer) As Byte()
        Dim Cks As Integer = &HFFFF - Somme(R, 2, Taille - 5)
        R(Taille - 4) = CByte(Cks And &HFF)
        R(Taille - 3) = CByte(Cks >> 8)
        R(Taille - 2) = &H10
        R(Taille - 1) = &HFF
        ReDim Preserve R(Taille - 1)
        Return R
    End Function

    ''' <summary>
    ''' A reply of Taille bytes of type Genre, echoing the ID, route and counter of the request.
    ''' </summary>
    Private Function Entete(ByVal Req() As Byte, ByVal Genre As Byte, ByVal Taille As Integer) As Byte()
        Dim R(Math.Max(Taille, 221) - 1) As Byte
        R(0) = &H10
        R(1) = Genre
        Array.Copy(Req, 2, R, 2, 14)
        Return R
    End Function

    Private Function Reponse_P(ByVal Req() As Byte, ByVal Statut As Byte) As Byte()
        Dim R() As Byte = Entete(Req, &H50, 28)
        R(16) = Req(1)
        R(17) = Statut
        R(18) = Fw_Lo
        R(19) = Fw_Hi
        R(20) = Asc("A")
        Return Fermer(R, 28)
    End Function

    ''' <summary>
    ''' Watts drawn by a plug at time T: a daily swing around a load that depends on its ID, nothing
    ''' while it is forced off.
    ''' </summary>
    Public Function Puissance(ByVal Id As UInteger, ByVal T As Date) As Double
        Dim P As Prise = Etat(Id)
        If P.Mode = 2 And T < P.Fin_Mode Then Return 0
        Dim Charge As Double = 60 + (Id Mod 7) * 20
        Return Charge * (0.6 + 0.4 * Math.Sin(2 * Math.PI * (T.Hour + T.Minute / 60.0) / 24))
    End Function

    Private Function Etat(ByVal Id As UInteger) As Prise
        If Not Prises.ContainsKey(Id) Then Prises(Id) = New Prise
        Return Prises(Id)
    End Function

    Public Function Repondre(ByVal Req() As Byte) As Byte()
        Dim N As Integer = Req.Length
        If N < 8 OrElse Req(0) <> &H10 OrElse Req(N - 2) <> &H10 OrElse Req(N - 1) <> &HFF Then Return Nothing
        Trames(Req(1)) = Req
        If ((Somme(Req, 2, N - 5) + Req(N - 4) + (CInt(Req(N - 3)) << 8)) And &HFFFF) <> &HFFFF Then Return Reponse_P(Req, 1)
        Dim Id As UInteger = BitConverter.ToUInt32(Req, 2)
        Dim P As Prise = Etat(Id)
        ' A plug behind relays hears only the frames routed through them (relay IDs at 6 and 10).
        If Req(1) <> &HE AndAlso P.Relais.Count > 0 AndAlso (BitConverter.ToUInt32(Req, 6) <> P.Relais(0) OrElse
            BitConverter.ToUInt32(Req, 10) <> If(P.Relais.Count > 1, P.Relais(1), 0UI)) Then Return Reponse_P(Req, 1)
        Select Case Req(1)
            Case &H3
                ' Clock in BCD at 17-23: the plug takes the PC's time.
                Dim Bcd = Function(b As Byte) (b >> 4) * 10 + (b And &HF)
                Decalage_Horloge = New Date(2000 + Bcd(Req(17)), Bcd(Req(18)), Bcd(Req(19)), Bcd(Req(20)), Bcd(Req(21)), Bcd(Req(22))) - Date.Now
                P.Param1 = Req(30)
                P.Mode = Req(31)
                P.Configurations += 1
                If Req(39) = 1 Then P.Pages_Calendrier = 0
                Return Reponse_P(Req, 0)
            Case &H24
                Return Reponse_P(Req, 0)
            Case &H4
                P.Pages_Calendrier += 1
                Return Reponse_P(Req, 0)
            Case &H8
                P.Pages_Smartphone += 1
                Return Reponse_P(Req, 0)
            Case &HB
                P.Mode = Req(18)
                P.Fin_Mode = Epoque.AddMinutes(15.0 * (Req(19) Or (CInt(Req(20)) << 8) Or (CInt(Req(21)) << 16)))
                Return Reponse_P(Req, 0)
            Case &H44
                Return Reponse_P(Req, 0)
            Case &HC
                Dim R() As Byte = Entete(Req, &H55, 46)
                R(16) = &HC
                R(17) = 52
                R(34) = Fw_Hi
                R(35) = Fw_Lo
                R(41) = Asc("A")
                Return Fermer(R, 46)
            Case &HE
                ' Relay search: byte 7 is the number of relays to try; the plug is found when it
                ' matches its route, and the reply names the relays and the signal of each hop.
                If P.Relais.Count = 0 OrElse Req(7) <> P.Relais.Count Then Return Reponse_P(Req, 1)
                Dim R() As Byte = Entete(Req, &H59, 23)
                Array.Clear(R, 6, 10)
                For k As Integer = 0 To P.Relais.Count - 1
                    BitConverter.GetBytes(P.Relais(k)).CopyTo(R, 6 + 4 * k)
                Next
                R(16) = 52
                R(17) = 50
                R(18) = 48
                Return Fermer(R, 23)
            Case &HD
                ' Pairing: a request with the reset flag opens a session with a new module of a
                ' random serial; its button counts as pressed at the third request. Order 0 asks
                ' for an accessory (4th MAC byte 9x), any other order for a plug (Ax).
                If Req(17) = 1 OrElse Mac_Appairee = 0 Then
                    Appairage = 0
                    Mac_Appairee = If(Req(16) = 0, &HDCAD9E900000UL, &HDCAD9EA00000UL) + CULng(Hasard.Next(1, &H10000))
                End If
                Appairage += 1
                Dim R() As Byte = Entete(Req, &H57, 30)
                R(16) = 0
                If Appairage >= 3 Then
                    R(16) = 1
                    For k As Integer = 0 To 5
                        R(17 + k) = CByte((Mac_Appairee >> (8 * k)) And &HFF)
                    Next
                    R(23) = Fw_Hi
                    R(24) = Fw_Lo
                    R(25) = Asc("A")
                End If
                Return Fermer(R, 30)
            Case &H7
                Dim R() As Byte = Entete(Req, &H52, 31)
                R(16) = &H7
                Dim Courant As Integer = CInt(Puissance(Id, Maintenant()) / 230.0 * 317.3)
                R(18) = CByte(Courant And &HFF)
                R(19) = CByte(Courant >> 8)
                R(20) = If(P.Mode = 2, CByte(0), CByte(1))
                R(25) = CByte(23000 And &HFF)
                R(26) = CByte(23000 >> 8)
                Return Fermer(R, 31)
            Case &H6
                Return Lecture_Horaire(Req, Id)
            Case &H60
                Return Lecture_4x(Req, Id)
            Case &H5E
                Return Lecture_Triphase(Req, Id)
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Hours kept (at most 960) and the ring index of the current hour.
    ''' </summary>
    Private Sub Anneau(ByRef Nombre As Integer, ByRef Indice As Integer)
        Dim Heure As Integer = GZ_Date(Maintenant()) \ 4
        Nombre = Math.Min(960, Heure - GZ_Date(Debut) \ 4 + 1)
        Indice = Heure Mod 960
    End Sub

    ''' <summary>
    ''' Start of the hour held at ring index I, counted back from the current hour.
    ''' </summary>
    Private Function Heure_De(ByVal I As Integer) As Date
        Dim T As Date = Maintenant()
        Dim Courante As New Date(T.Year, T.Month, T.Day, T.Hour, 0, 0)
        Dim Indice, Nombre As Integer
        Anneau(Nombre, Indice)
        Return Courante.AddHours(-((Indice - I + 960) Mod 960))
    End Function

    ''' <summary>
    ''' Energy in mWh of one quarter starting at T.
    ''' </summary>
    Private Function Energie_Quart(ByVal Id As UInteger, ByVal T As Date) As Double
        Return Puissance(Id, T.AddMinutes(7.5)) * 250
    End Function

    Private Sub Ecrire16(ByVal R() As Byte, ByVal A As Integer, ByVal V As Integer)
        R(A) = CByte(V And &HFF)
        R(A + 1) = CByte((V >> 8) And &HFF)
    End Sub

    Private Sub Entete_Conso(ByVal R() As Byte)
        Dim Nombre, Indice As Integer
        Anneau(Nombre, Indice)
        Dim D As Integer = GZ_Date(Maintenant())
        R(18) = CByte(D And &HFF)
        R(19) = CByte((D >> 8) And &HFF)
        R(20) = CByte((D >> 16) And &HFF)
        Ecrire16(R, 21, Nombre)
        Ecrire16(R, 23, Indice)
    End Sub

    ''' <summary>
    ''' 0x06: 96 hourly current values from the asked ring address; the offset is the last complete hour.
    ''' </summary>
    Private Function Lecture_Horaire(ByVal Req() As Byte, ByVal Id As UInteger) As Byte()
        Dim R() As Byte = Entete(Req, &H51, 220)
        Dim Nombre, Indice As Integer
        Anneau(Nombre, Indice)
        Dim D As Integer = GZ_Date(Maintenant())
        R(17) = CByte(D And &HFF)
        R(18) = CByte((D >> 8) And &HFF)
        R(19) = CByte((D >> 16) And &HFF)
        Ecrire16(R, 20, Math.Max(Nombre - 1, 0))
        Ecrire16(R, 22, (Indice + 959) Mod 960)
        Dim Adresse As Integer = Req(16) Or (CInt(Req(17)) << 8)
        For k As Integer = 0 To 95
            Dim I As Integer = (Adresse + k) Mod 960
            Dim Age As Integer = (Indice - I + 960) Mod 960
            Dim V As Integer = &HFFFF
            If Age >= 1 And Age < Nombre Then V = CInt(Puissance(Id, Heure_De(I).AddMinutes(30)) / 230.0 * 317.3)
            Ecrire16(R, 24 + 2 * k, V)
        Next
        Return Fermer(R, 220)
    End Function

    ''' <summary>
    ''' 0x60: the header (address FFFF) or 8 records of 4 quarters from the asked ring address.
    ''' </summary>
    Private Function Lecture_4x(ByVal Req() As Byte, ByVal Id As UInteger) As Byte()
        Dim Adresse As Integer = Req(16) Or (CInt(Req(17)) << 8)
        Dim R() As Byte = Entete(Req, &H61, 118)
        R(16) = 0
        If Adresse = &HFFFF Then
            R(17) = 0
            Entete_Conso(R)
            Return Fermer(R, 29)
        End If
        Dim Nombre, Indice As Integer
        Anneau(Nombre, Indice)
        Dim Nb As Integer = 0
        For k As Integer = 0 To 7
            Dim I As Integer = (Adresse + k) Mod 960
            Dim A As Integer = 18 + 12 * k
            Dim Heure As Date = Heure_De(I)
            Dim Drapeaux As Byte = 0
            For q As Integer = 0 To 3
                If Heure.AddMinutes(15 * (q + 1)) <= Maintenant() Then Drapeaux = Drapeaux Or CByte(1 << q)
                Ecrire16(R, A + 4 + 2 * q, CInt(Energie_Quart(Id, Heure.AddMinutes(15 * q)) / (1000.0 * 230) * 7139.25))
            Next
            R(A) = Drapeaux
            R(A + 1) = 1
            Ecrire16(R, A + 2, 23000)
            Nb += 1
            If I = Indice Then Exit For
        Next
        R(17) = CByte(Nb)
        Return Fermer(R, 118)
    End Function

    ''' <summary>
    ''' 0x5E: the header, or one record of the asked ring address for 1 to 3 phases.
    ''' </summary>
    Private Function Lecture_Triphase(ByVal Req() As Byte, ByVal Id As UInteger) As Byte()
        Dim Adresse As Integer = Req(16) Or (CInt(Req(17)) << 8)
        Dim R() As Byte = Entete(Req, &H5F, 72)
        R(16) = 0
        If Adresse = &HFFFF Then
            R(17) = 0
            Entete_Conso(R)
            Return Fermer(R, 29)
        End If
        Dim Phases As Integer = Math.Max(1, Math.Min(3, CInt(Req(18))))
        Dim Heure As Date = Heure_De(Adresse Mod 960)
        R(17) = CByte(Phases)
        Dim Drapeaux As Byte = 0
        For q As Integer = 0 To 3
            If Heure.AddMinutes(15 * (q + 1)) <= Maintenant() Then Drapeaux = Drapeaux Or CByte(1 << q)
        Next
        R(18) = Drapeaux
        For p As Integer = 0 To Phases - 1
            For q As Integer = 0 To 3
                Ecrire16(R, 19 + 16 * p + 2 * q, CInt(Energie_Quart(Id, Heure.AddMinutes(15 * q)) * 0.32))
            Next
        Next
        R(19 + 16 * Phases) = 1
        Return Fermer(R, 19 + 16 * Phases + 5)
    End Function

    Private Sub Ecrire_Etat()
        If Fichier_Etat = "" Then Exit Sub
        Dim Lignes As New List(Of String)
        For Each E As KeyValuePair(Of UInteger, Prise) In Prises
            Lignes.Add(String.Format("{0:X8} mode={1} configurations={2} calendar_pages={3} smartphone_pages={4}", E.Key, E.Value.Mode, E.Value.Configurations, E.Value.Pages_Calendrier, E.Value.Pages_Smartphone))
        Next
        IO.File.WriteAllLines(Fichier_Etat, Lignes)
    End Sub
End Module
