''' <summary>
''' Synchronisation over the network with the stand-in master plug.
''' </summary>
Public Class Sync_Tests
    ''' <summary>
    ''' The last frame of a function code that the stand-in received, checked for its length, its
    ''' checksum (0xFFFF less the byte sum from 2) and its 10 FF end.
    ''' </summary>
    Public Shared Function Trame(ByVal Code As Byte, ByVal Taille As Integer) As Byte()
        ' Bytes 2 through Taille - 5 are summed, and the checksum is read little-endian from
        ' Taille - 4 and Taille - 3. For a 22-byte frame, indexes 2 to 17 are summed, the checksum
        ' sits at 18 and 19, and 20 and 21 hold 0x10 and 0xFF.
        Dim T() As Byte = MasterPlug.MasterPlug.Trames(Code)
        Assert.Equal(Taille, T.Length)
        Dim Somme As Integer = 0
        For i As Integer = 2 To Taille - 5
            Somme += T(i)
        Next
        Assert.Equal(&HFFFF, Somme + T(Taille - 4) + (CInt(T(Taille - 3)) << 8))
        ' Byte 1 must echo Code, so a configuration frame starts &H10, &H3.
        Assert.Equal(New Byte() {&H10, Code, &H10, &HFF}, {T(0), T(1), T(Taille - 2), T(Taille - 1)})
        Return T
    End Function
    <Fact>
    Public Sub A_Group_Is_Synchronised_Over_The_Network()
        Executer(Sub() A_Group_Is_Synchronised_Over_The_Network_Corps())
    End Sub

    Private Sub A_Group_Is_Synchronised_Over_The_Network_Corps()
        Dim Port As Integer = Download_Job_Tests.Demarrer_Prise()
        Dim F = Download_Job_Tests.Reseau_Sur_Prise(Port)
        ' The calendar tab is shown and messages are pumped before Nommer names the calendar group
        ' and the calendar that the master is then tied to.
        F.TabControl1.SelectedIndex = WindowsApplication1.Variables_Globales.Onglets.Calendrier
        Application.DoEvents()
        Calendar_Job_Tests.Nommer("Bureaux")
        Calendar_Job_Tests.Nommer("Semaine type")
        Cliquer(F.But_Actions_Calendar_New_Group)
        ' Maitre is written back into the array after the edits. If the element type is a
        ' structure, the local is a copy, and without the write-back none of the flags would reach
        ' the array.
        Dim Maitre = WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0)
        Maitre.Calendar_Group = "Bureaux"
        Maitre.Calendar_Name = "Semaine type"
        ' Flags indexes 0 through 158, which makes 159 calendar entries, so that every one is
        ' sent.
        For j As Integer = 0 To 158
            Maitre.Calendar_Update(j) = True
        Next
        Maitre.Require_Upload_Calendar = True
        Maitre.Require_Upload_Cfg = True
        Maitre.Require_Upload_CfgExt = True
        Maitre.Require_Upload_InfoGZ = True
        WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0) = Maitre
        F.TabControl1.SelectedIndex = WindowsApplication1.Variables_Globales.Onglets.Reseau
        F.Create_TV_Reseau()
        F.TV_Reseau.SelectedNode = F.TV_Reseau.Nodes(0).Nodes(0)
        Cliquer(F.But_Sync_Res)
        Assert.False(WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0).Require_Upload_Cfg)
        Assert.False(WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0).Require_Upload_Calendar)
        Dim Etat As MasterPlug.MasterPlug.Prise = MasterPlug.MasterPlug.Prises(&H9E000001UI)
        ' The master's counters show what it received: at least one configuration, one calendar
        ' page and two smartphone pages.
        Assert.True(Etat.Configurations >= 1)
        Assert.True(Etat.Pages_Calendrier >= 1)
        Assert.True(Etat.Pages_Smartphone >= 2)
        Dim Configuration() As Byte = Trame(&H3, 48)
        ' Byte 19 of the 48-byte 0x03 frame holds today's day in packed BCD; day 15 becomes &H15.
        Assert.Equal(WindowsApplication1.Utils.ConvByte2BCD(CByte(Date.Today.Day)), Configuration(19))
        Trame(&H24, 54)
        Dim Page() As Byte = MasterPlug.MasterPlug.Trames(&H4)
        ' The length of a page frame depends on its byte 18, and 0 stands for 256. Byte 18 = 10
        ' gives 33 bytes, and byte 18 = 0 gives 279.
        Trame(&H4, 23 + If(Page(18) = 0, 256, Page(18)))
        Trame(&H8, 218)
    End Sub

    <Fact>
    Public Sub A_Master_Silent_On_Its_Local_Address_Is_Synchronised_On_Its_Remote_One()
        Executer(Sub() A_Master_Silent_On_Its_Local_Address_Is_Synchronised_On_Its_Remote_One_Corps())
    End Sub

    Private Sub A_Master_Silent_On_Its_Local_Address_Is_Synchronised_On_Its_Remote_One_Corps()
        Dim Port As Integer = Download_Job_Tests.Demarrer_Prise("127.0.0.2")
        Dim F = Download_Job_Tests.Reseau_Sur_Prise(Port)
        WindowsApplication1.Variables_Globales.RGZ(0).IP_Distante = "127.0.0.2"
        WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0).Require_Upload_Cfg = True
        F.Create_TV_Reseau()
        F.TV_Reseau.SelectedNode = F.TV_Reseau.Nodes(0).Nodes(0)
        Cliquer(F.But_Sync_Res)
        Assert.False(WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0).Require_Upload_Cfg)
        Assert.Equal(1, WindowsApplication1.Variables_Globales.RGZ(0).Flags And 1)
    End Sub

    <Fact>
    Public Sub The_Status_Window_Shows_The_Firmware_And_Signal_Of_The_Master()
        Executer(Sub() The_Status_Window_Shows_The_Firmware_And_Signal_Of_The_Master_Corps())
    End Sub

    Private Sub The_Status_Window_Shows_The_Firmware_And_Signal_Of_The_Master_Corps()
        Dim Port As Integer = Download_Job_Tests.Demarrer_Prise()
        Download_Job_Tests.Reseau_Sur_Prise(Port)
        Dim S As New WindowsApplication1.Form_Statut
        ' The three selections must be set before Show so that the window polls the first master.
        S.StatutLive_Res_sel = 0
        S.StatutLive_Group_sel = 0
        S.StatutLive_GZ_sel = 0
        S.Show()
        Dim Fin As Date = Date.Now.AddSeconds(10)
        ' "-" is the label before any answer. The loop stops on the first change or after 10
        ' seconds.
        Do While S.L_GZ_Version.Text = "-" And Date.Now < Fin
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Assert.Equal("3.05A", S.L_GZ_Version.Text)
        Assert.Equal("-33 dBm", S.L_RSSI.Text)
        ' The 22-byte 0x0C frame is expected to carry 1 at byte 16.
        Assert.Equal(1, Trame(&HC, 22)(16))
        S.Close()
    End Sub

    <Fact>
    Public Sub The_Master_Is_Forced_Off_Until_A_Date()
        Executer(Sub() The_Master_Is_Forced_Off_Until_A_Date_Corps())
    End Sub

    Private Sub The_Master_Is_Forced_Off_Until_A_Date_Corps()
        Dim Port As Integer = Download_Job_Tests.Demarrer_Prise()
        Download_Job_Tests.Reseau_Sur_Prise(Port)
        ' The shared selections are set before the form is built and shown.
        WindowsApplication1.Variables_Globales.ResGZ_sel = 0
        WindowsApplication1.Variables_Globales.GroupGZ_sel = 0
        WindowsApplication1.Variables_Globales.GZ_sel = 0
        Dim M As New WindowsApplication1.Form_MA_Tempo
        M.Show()
        Application.DoEvents()
        M.RadioButton1.Checked = False
        ' With the third option checked and tomorrow's date picked, mode 2 is expected in the
        ' local record, in the master state and at byte 18 of the 33-byte 0x0B frame.
        M.RadioButton3.Checked = True
        M.DateTimePicker1.SetDate(Date.Today.AddDays(1))
        Cliquer(M.But_ok)
        Assert.Equal(2, WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0).GZ_Mode)
        Assert.Equal(2, MasterPlug.MasterPlug.Prises(&H9E000001UI).Mode)
        Assert.Equal(2, Trame(&HB, 33)(18))
        M.Close()
    End Sub

    <Fact>
    Public Sub The_Module_Properties_Are_Read_And_The_Firmware_Kept()
        Executer(Sub() The_Module_Properties_Are_Read_And_The_Firmware_Kept_Corps())
    End Sub

    Private Sub The_Module_Properties_Are_Read_And_The_Firmware_Kept_Corps()
        Dim Port As Integer = Download_Job_Tests.Demarrer_Prise()
        Download_Job_Tests.Reseau_Sur_Prise(Port)
        ' Firmware is zeroed first so that the later 3 can only come from the read.
        WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0).Hi_Firmware = 0
        WindowsApplication1.Variables_Globales.ResGZ_sel = 0
        WindowsApplication1.Variables_Globales.GroupGZ_sel = -1
        WindowsApplication1.Variables_Globales.LocGZ_Sel = -1
        WindowsApplication1.Variables_Globales.GZ_sel = -1
        Dim L As New WindowsApplication1.Form_Log_GZ
        L.Show()
        Dim Fin As Date = Date.Now.AddSeconds(10)
        ' This loop polls without a sleep, until the localized end text appears or 10 seconds
        ' pass.
        Do While L.L_Status.Text <> WindowsApplication1.Langue.LG_ProprieteEnd(WindowsApplication1.Langue.LG_Sel) And Date.Now < Fin
            Application.DoEvents()
        Loop
        Assert.Equal(1, L.DataGridView1.Rows.Count)
        ' Cell 3 holds the MAC in colon form and cell 7 the version string.
        Assert.Equal("DC:AD:9E:00:00:01", L.DataGridView1.Rows(0).Cells(3).Value)
        Assert.Equal("3.05A", L.DataGridView1.Rows(0).Cells(7).Value)
        Assert.Equal(3, WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0).Hi_Firmware)
        Dim Csv As String = IO.Path.Combine(Manager_Start_Tests.Dossier_Temporaire(), "proprietes.csv")
        WindowsApplication1.Fichiers.Save_Properties_Csv(Csv, L.DataGridView1)
        Assert.Contains("DC:AD:9E:00:00:01", IO.File.ReadAllText(Csv))
        ' The group is moved to a port that nothing listens on, so the refresh is expected to put
        ' the LAN error in cell 5.
        WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Port = Port_Libre()
        Cliquer(L.But_Refresh)
        Assert.Equal(WindowsApplication1.Langue.LG_Connexion_LAN_Err(WindowsApplication1.Langue.LG_Sel), L.DataGridView1.Rows(0).Cells(5).Value)
        L.Close()
    End Sub

    <Fact>
    Public Sub The_Module_Properties_End_On_A_Silent_Master_And_On_Cancel()
        Executer(Sub() The_Module_Properties_End_On_A_Silent_Master_And_On_Cancel_Corps())
    End Sub

    ''' <summary>
    ''' A master out of reach behind a router: its port takes the frames and answers none before a
    ''' minute has gone, so that a poll without a timeout fails the test rather than hangs it.
    ''' </summary>
    Private Shared Function Maitre_Muet(ByVal Debut As Date) As Integer
        ' UdpClient(0) binds a free port. Each frame received is held until a minute after Debut
        ' and then answered with one byte; Math.Max turns the wait to 0 once that minute has
        ' passed. For a frame at 2 seconds, the thread sleeps 58000 ms. As a background thread it
        ' does not keep the process alive.
        Dim Muet As New Net.Sockets.UdpClient(0)
        Dim Fil As New Threading.Thread(Sub()
                                            Dim Source As Net.IPEndPoint = Nothing
                                            Do
                                                Muet.Receive(Source)
                                                Threading.Thread.Sleep(Math.Max(0, CInt((Debut.AddMinutes(1) - Date.Now).TotalMilliseconds)))
                                                Muet.Send(New Byte() {0}, 1, Source)
                                            Loop
                                        End Sub)
        Fil.IsBackground = True
        Fil.Start()
        Return CType(Muet.Client.LocalEndPoint, Net.IPEndPoint).Port
    End Function

    Private Sub The_Module_Properties_End_On_A_Silent_Master_And_On_Cancel_Corps()
        Dim Debut As Date = Date.Now
        Download_Job_Tests.Reseau_Sur_Prise(Maitre_Muet(Debut))
        WindowsApplication1.Variables_Globales.ResGZ_sel = 0
        WindowsApplication1.Variables_Globales.GroupGZ_sel = -1
        WindowsApplication1.Variables_Globales.LocGZ_Sel = -1
        WindowsApplication1.Variables_Globales.GZ_sel = -1
        Dim L As New WindowsApplication1.Form_Log_GZ
        L.Show()
        Dim Fin As String = WindowsApplication1.Langue.LG_ProprieteEnd(WindowsApplication1.Langue.LG_Sel)
        ' No deadline here: the range check below bounds the time instead, at 20 seconds, well
        ' inside the minute of silence.
        Do While L.L_Status.Text <> Fin
            Application.DoEvents()
        Loop
        Assert.InRange((Date.Now - Debut).TotalSeconds, 0, 20)
        Dim Muet As String = WindowsApplication1.Langue.LG_Connexion_LAN_Err(WindowsApplication1.Langue.LG_Sel)
        Assert.Equal(Muet, L.DataGridView1.Rows(0).Cells(5).Value)

        ' A Tick handler runs on the UI thread, so this timer fires only while the click below
        ' pumps messages. It clicks Quit once Refresh is disabled, that is, while the job runs.
        Dim Annule As New Timer With {.Interval = 500}
        AddHandler Annule.Tick, Sub() If Not L.But_Refresh.Enabled Then Cliquer(L.But_Quit)
        Annule.Start()
        Debut = Date.Now
        Cliquer(L.But_Refresh)
        Annule.Dispose()
        ' The cancelled refresh must end within 5 seconds and leave the end text and the LAN error
        ' unchanged.
        Assert.InRange((Date.Now - Debut).TotalSeconds, 0, 5)
        Assert.Equal(Fin, L.L_Status.Text)
        Assert.Equal(Muet, L.DataGridView1.Rows(0).Cells(5).Value)
        L.Close()
    End Sub

    <Fact>
    Public Sub Live_Consumption_Shows_The_Connection_To_The_Master()
        Executer(Sub() Live_Consumption_Shows_The_Connection_To_The_Master_Corps())
    End Sub

    Private Sub Live_Consumption_Shows_The_Connection_To_The_Master_Corps()
        Dim Port As Integer = Download_Job_Tests.Demarrer_Prise()
        Download_Job_Tests.Reseau_Sur_Prise(Port)
        Dim L As New WindowsApplication1.Form_Conso_Live
        L.ConsoLive_Res_sel = 0
        L.ConsoLive_Group_sel = 0
        L.ConsoLive_GZ_sel = 0
        L.Show()
        Dim Attendu As String = WindowsApplication1.Langue.LG_Connexion_Ok(WindowsApplication1.Langue.LG_Sel)
        Dim Fin As Date = Date.Now.AddSeconds(10)
        ' The connection label is expected to end with the localized OK text, and the poll 0x07
        ' frame is expected to be 22 bytes.
        Do While Not L.L_Connexion_Statut.Text.EndsWith(Attendu) And Date.Now < Fin
            Application.DoEvents()
        Loop
        Assert.EndsWith(Attendu, L.L_Connexion_Statut.Text)
        Trame(&H7, 22)
        L.Close()
    End Sub

    <Fact>
    Public Sub A_Master_That_Does_Not_Answer_Is_Reported_By_The_Status_Window()
        Executer(Sub() A_Master_That_Does_Not_Answer_Is_Reported_By_The_Status_Window_Corps())
    End Sub

    ''' <summary>
    ''' Binds port 0 to learn a free UDP port and closes it, so nothing listens there. The result is
    ''' returned through the function name.
    ''' </summary>
    Private Shared Function Port_Libre() As Integer
        Dim Libre As New Net.Sockets.UdpClient(0)
        Port_Libre = CType(Libre.Client.LocalEndPoint, Net.IPEndPoint).Port
        Libre.Close()
    End Function

    Private Sub A_Master_That_Does_Not_Answer_Is_Reported_By_The_Status_Window_Corps()
        Download_Job_Tests.Reseau_Sur_Prise(Download_Job_Tests.Demarrer_Prise())
        Dim S As New WindowsApplication1.Form_Statut
        S.StatutLive_Res_sel = 0
        S.StatutLive_Group_sel = 0
        S.StatutLive_GZ_sel = 0
        S.Show()
        Dim Fin As Date = Date.Now.AddSeconds(10)
        Do While S.L_GZ_Version.Text = "-" And Date.Now < Fin
            Application.DoEvents()
        Loop
        Assert.Equal("3.05A", S.L_GZ_Version.Text)
        ' Once the version is shown, the group is moved to a silent port. Within 30 seconds the
        ' window should show the LAN error and reset the version to "-" and the RSSI to "N/A".
        WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Port = Port_Libre()
        Dim Attendu As String = WindowsApplication1.Langue.LG_Connexion_LAN_Err(WindowsApplication1.Langue.LG_Sel)
        Fin = Date.Now.AddSeconds(30)
        Do While S.L_USB_Status.Text <> Attendu And Date.Now < Fin
            Application.DoEvents()
        Loop
        Assert.Equal(Attendu, S.L_USB_Status.Text)
        Assert.Equal("-", S.L_GZ_Version.Text)
        Assert.Equal("N/A", S.L_RSSI.Text)
        S.Close()
    End Sub

    <Fact>
    Public Sub The_Group_Clock_Is_Set_From_The_PC()
        Executer(Sub() The_Group_Clock_Is_Set_From_The_PC_Corps())
    End Sub

    Private Sub The_Group_Clock_Is_Set_From_The_PC_Corps()
        Dim Port As Integer = Download_Job_Tests.Demarrer_Prise()
        Download_Job_Tests.Reseau_Sur_Prise(Port)
        WindowsApplication1.Variables_Globales.ResGZ_sel = 0
        WindowsApplication1.Variables_Globales.GroupGZ_sel = 0
        Dim D As New WindowsApplication1.Form_Set_Date
        D.Show()
        Cliquer(D.But_Ok)
        Assert.Equal(WindowsApplication1.Langue.LG_Date_Master_OK(WindowsApplication1.Langue.LG_Sel), D.L_Status.Text)
        Assert.True(MasterPlug.MasterPlug.Prises(&H9E000001UI).Configurations >= 1)
        ' Byte 17 of the 0x03 frame holds the year less 2000 in BCD, so 2025 gives 25 and then
        ' &H25.
        Assert.Equal(WindowsApplication1.Utils.ConvByte2BCD(CByte(Date.Today.Year - 2000)), Trame(&H3, 48)(17))
        D.Close()
    End Sub
End Class
