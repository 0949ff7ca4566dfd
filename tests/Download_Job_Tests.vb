''' <summary>
''' Consumption downloaded from the stand-in master plug by the tray tool, handed over in
''' DlConsos and merged by the manager at its next start.
''' </summary>
Public Class Download_Job_Tests
    Public Shared Function Demarrer_Prise(Optional ByVal Adresse As String = "127.0.0.1") As Integer
        MasterPlug.MasterPlug.Prises.Clear()
        MasterPlug.MasterPlug.Trames.Clear()
        Dim Libre As New Net.Sockets.UdpClient(0)
        Dim Port As Integer = CType(Libre.Client.LocalEndPoint, Net.IPEndPoint).Port
        Libre.Close()
        Dim Fil As New Threading.Thread(Sub() MasterPlug.MasterPlug.Main(New String() {Port.ToString, Adresse}))
        Fil.IsBackground = True
        Fil.Start()
        ' Gives the master 300 ms to bind before any download is sent to it.
        Threading.Thread.Sleep(300)
        Return Port
    End Function

    ''' <summary>
    ''' A network saved by the manager with one group whose master (firmware 3) is at Port.
    ''' </summary>
    Public Shared Function Reseau_Sur_Prise(ByVal Port As Integer) As WindowsApplication1.Form1
        Dim F = Connecter_Admin()
        F.TabControl1.SelectedIndex = WindowsApplication1.Variables_Globales.Onglets.Reseau
        ' Pumps the window messages so that the tab change is handled before the click below.
        Application.DoEvents()
        ' The answer is queued before the click because the dialog is modal: the click returns
        ' only after the queued action has named the network and closed the dialog. "Maison" is
        ' also the name of the hand-over file the tray tool writes under DlConsos.
        Repondre("Form_New_Network", Sub(D)
                                        CType(D, WindowsApplication1.Form_New_Network).L_inputname_New.Text = "Maison"
                                        D.DialogResult = DialogResult.OK
                                    End Sub)
        Cliquer(F.But_Add_Reseau)
        With WindowsApplication1.Variables_Globales.RGZ(0).Groups(0)
            .IP = "127.0.0.1"
            .Port = Port
            .Priz(0).MAC = &HDCAD9E000001UL
            .Priz(0).Hi_Firmware = 3
            .Priz(0).Lo_Firmware = 5
        End With
        Assert.True(WindowsApplication1.Fichiers.Save_Config_Reseaux())
        Return F
    End Function

    ''' <summary>
    ''' The tray tool started on the manager's data folder, as its settings hold it.
    ''' </summary>
    Public Shared Function Outil_Demarre() As MGZ_DownloadConso.Form1
        ' The tray tool reads its data folder from this registry value, so the value must be
        ' written before the form is made and shown.
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\MySelviVik\FormV2").SetValue("GZDC_CFG_Folder", WindowsApplication1.Fichiers.Folder_Files)
        Dim Outil As New MGZ_DownloadConso.Form1
        Outil.Show()
        ' Stopping Timer1 right after Show keeps scheduled ticks from starting a download of their
        ' own. The tests call Download, or the tick, themselves.
        Outil.Timer1.Stop()
        Return Outil
    End Function

    <Fact>
    Public Sub Consumption_Downloaded_By_The_Tray_Tool_Is_Merged_By_The_Manager()
        Executer(Sub() Consumption_Downloaded_By_The_Tray_Tool_Is_Merged_By_The_Manager_Corps())
    End Sub

    Private Sub Consumption_Downloaded_By_The_Tray_Tool_Is_Merged_By_The_Manager_Corps()
        Dim Port As Integer = Demarrer_Prise()
        Reseau_Sur_Prise(Port)
        Dim Outil As MGZ_DownloadConso.Form1 = Outil_Demarre()
        Outil.Download(True)
        ' A Retry_Download_Timer of -1 means no retry is pending; the silent-master test shows
        ' 1800 instead.
        Assert.Equal(-1, MGZ_DownloadConso.Variables_Globales.Retry_Download_Timer)
        Assert.True(MGZ_DownloadConso.Variables_Globales.RGZ(0).Groups(0).Priz(0).Conso_Count > 0)
        ' Writes the downloaded hours to the hand-over file that the manager merges.
        Assert.True(MGZ_DownloadConso.Fichiers.Save_Consos())
        Outil.Dispose()

        ' With RGZ_Count reset, Load_Config_Reseaux rebuilds the networks from disk as at a
        ' manager start and takes in the tool's downloaded hours.
        WindowsApplication1.Variables_Globales.RGZ_Count = 0
        WindowsApplication1.Fichiers.Load_Config_Reseaux()
        Dim Prise = WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0)
        Assert.True(Prise.Conso_Count >= 8)
        Assert.Equal(MGZ_DownloadConso.Variables_Globales.RGZ(0).Groups(0).Priz(0).Conso_Count, Prise.Conso_Count)
        ' The newest merged hour is the current one, as converted by the manager's own
        ' Convert_DateToGZDate.
        Assert.Equal(WindowsApplication1.Utils.Convert_DateToGZDate(Date.Now), Prise.Conso_Last_GZDate)
        Assert.True(Prise.Conso(Prise.Conso_Count - 2).Energy1.ValueP1_00 > 0)

        ' A history one hour short of the 87840-hour cap, its newest hour three hours old: the
        ' merges of the tool's and of the manager's loads, and a download, drop the oldest hours
        ' and keep each other hour on its date.
        Outil = Outil_Demarre()
        ' A second download is saved so that a hand-over file is pending when the manager's
        ' history is replaced below.
        Outil.Download(True)
        Assert.True(MGZ_DownloadConso.Fichiers.Save_Consos())
        ' Worked numbers: the history set below ends at index 87838, so entry 1000 lies 87838 -
        ' 1000 = 86838 hours before the newest. At four GZDate steps an hour (12 steps being the
        ' three hours), Repere is the GZDate of that entry.
        Dim Derniere As Integer = Prise.Conso_Last_GZDate - 12
        Dim Repere As Integer = Derniere - 4 * (87838 - 1000)
        With WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0)
            ' 87839 hours, one short of the cap. Entry 1000 carries the mark 4321, which each
            ' later assertion looks up by its date.
            ReDim .Conso(87838)
            .Conso_Count = 87839
            .Conso_Last_GZDate = Derniere
            .Conso(1000).Energy1.ValueP1_00 = 4321
        End With
        Assert.True(WindowsApplication1.Fichiers.Save_Config_Reseaux())
        ' Download(True) takes in the history the manager just saved, as the shifted mark in the
        ' tool's data shows.
        Outil.Download(True)
        With MGZ_DownloadConso.Variables_Globales.RGZ(0).Groups(0).Priz(0)
            ' Three new hours make 87839 + 3 = 87842, two over the 87840 cap, so the two oldest
            ' are dropped. The newest is now Derniere + 12, so (Last - Repere) \ 4 = 86841, and
            ' index 87839 - 86841 = 998 holds the mark, two places below 1000.
            Assert.Equal(4321, .Conso(87839 - (.Conso_Last_GZDate - Repere) \ 4).Energy1.ValueP1_00)
            ' The tool's in-memory history and Conso_Status are reset the same way, to check the
            ' merge that Download(False) makes from the data set here.
            ReDim .Conso(87838)
            .Conso_Count = 87839
            .Conso_Last_GZDate = Derniere
            .Conso_Status = 0
            .Conso(1000).Energy1.ValueP1_00 = 4321
        End With
        Outil.Download(False)
        With MGZ_DownloadConso.Variables_Globales.RGZ(0).Groups(0).Priz(0)
            Assert.Equal(4321, .Conso(87839 - (.Conso_Last_GZDate - Repere) \ 4).Energy1.ValueP1_00)
        End With
        Outil.Dispose()
        WindowsApplication1.Variables_Globales.RGZ_Count = 0
        ' The manager's reload merges the tool's capped history, so it too holds exactly 87840
        ' hours, with the mark kept on its date.
        WindowsApplication1.Fichiers.Load_Config_Reseaux()
        With WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0)
            Assert.Equal(87840, .Conso_Count)
            Assert.Equal(4321, .Conso(87839 - (.Conso_Last_GZDate - Repere) \ 4).Energy1.ValueP1_00)
        End With
    End Sub

    <Fact>
    Public Sub A_Download_Without_Answer_Keeps_The_Retry_Pending()
        Executer(Sub() A_Download_Without_Answer_Keeps_The_Retry_Pending_Corps())
    End Sub

    Private Sub A_Download_Without_Answer_Keeps_The_Retry_Pending_Corps()
        ' Takes a free port with nothing bound to it, so the download gets no answer.
        Dim Libre As New Net.Sockets.UdpClient(0)
        Dim Port As Integer = CType(Libre.Client.LocalEndPoint, Net.IPEndPoint).Port
        Libre.Close()
        Reseau_Sur_Prise(Port)
        Dim Outil As MGZ_DownloadConso.Form1 = Outil_Demarre()
        Outil.Download(True)
        ' A value of 1800 left in Retry_Download_Timer is the retry that the unanswered download
        ' leaves pending.
        Assert.Equal(1800, MGZ_DownloadConso.Variables_Globales.Retry_Download_Timer)
        Outil.Dispose()
    End Sub

    <Fact>
    Public Sub A_Daily_Download_Runs_At_Start_And_Leaves_The_File_For_The_Manager()
        Executer(Sub() A_Daily_Download_Runs_At_Start_And_Leaves_The_File_For_The_Manager_Corps())
    End Sub

    Private Sub A_Daily_Download_Runs_At_Start_And_Leaves_The_File_For_The_Manager_Corps()
        Dim Port As Integer = Demarrer_Prise()
        Reseau_Sur_Prise(Port)
        ' AUTODOWNLOAD_START_PC in the manager's preferences asks the tool to download when it
        ' starts.
        WindowsApplication1.Variables_Globales.Prefs_AutoDownload = WindowsApplication1.Variables_Globales.AUTODOWNLOAD_START_PC
        Assert.True(WindowsApplication1.Fichiers.Save_Config_Prefs())
        Dim Cle = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\MySelviVik\FormV2")
        ' Zeroing the registry values and clearing the globals leaves no download recorded by an
        ' earlier test, so any download must come from this start.
        Cle.SetValue("GZDC_CFG_Date_Download", 0L)
        Cle.SetValue("GZDC_CFG_Start_Download", -1)
        Cle.SetValue("GZDC_CFG_Folder", WindowsApplication1.Fichiers.Folder_Files)
        MGZ_DownloadConso.Variables_Globales.Date_Download = Nothing
        MGZ_DownloadConso.Variables_Globales.Start_Download = False
        ' Unlike Outil_Demarre, this leaves Timer1 running so that the start download can run.
        Dim Outil As New MGZ_DownloadConso.Form1
        Outil.Show()
        Dim Fichier As String = WindowsApplication1.Fichiers.Folder_Files & "/MySelviVik/DlConsos/Maison.cfg"
        ' Polls for up to 30 seconds until the hand-over file named after the network appears.
        ' Pumping messages lets the tool's timer and window events run on this same thread.
        Dim Fin As Date = Date.Now.AddSeconds(30)
        Do While Not IO.File.Exists(Fichier) And Date.Now < Fin
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Outil.Close()
        Assert.True(IO.File.Exists(Fichier))
        ' A nonzero Date_Download shows that the start download stamped its date.
        Assert.NotEqual(0L, MGZ_DownloadConso.Variables_Globales.Date_Download.Ticks)
        Assert.Equal(-1, MGZ_DownloadConso.Variables_Globales.Retry_Download_Timer)
    End Sub

    <Fact>
    Public Sub A_Master_Silent_On_Its_Local_Address_Is_Reached_On_Its_Remote_One()
        Executer(Sub() A_Master_Silent_On_Its_Local_Address_Is_Reached_On_Its_Remote_One_Corps())
    End Sub

    Private Sub A_Master_Silent_On_Its_Local_Address_Is_Reached_On_Its_Remote_One_Corps()
        Dim Port As Integer = Demarrer_Prise("127.0.0.2")
        Reseau_Sur_Prise(Port)
        WindowsApplication1.Variables_Globales.RGZ(0).IP_Distante = "127.0.0.2"
        Assert.True(WindowsApplication1.Fichiers.Save_Config_Reseaux())
        Dim Outil As MGZ_DownloadConso.Form1 = Outil_Demarre()
        Outil.Download(True)
        Assert.Equal(-1, MGZ_DownloadConso.Variables_Globales.Retry_Download_Timer)
        ' Bit 0 of the network's Flags ends set after the master was reached on the remote
        ' address.
        Assert.Equal(1, MGZ_DownloadConso.Variables_Globales.RGZ(0).Flags And 1)
        Outil.Dispose()
    End Sub
End Class
