<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Part 002, the tray download tool.
''' </summary>
Public Class Download_Tool_Tests
    <Fact>
    Public Sub Settings_Saved_In_The_Registry_Are_Read_Back_At_Start()
        Executer(Sub() Settings_Saved_In_The_Registry_Are_Read_Back_At_Start_Corps())
    End Sub

    Private Sub Settings_Saved_In_The_Registry_Are_Read_Back_At_Start_Corps()
        Dim F As New MGZ_DownloadConso.Form1
        ' Loading first sets every setting from the stored registry values; the four globals below
        ' are then saved over them.
        F.Load_Config_Form()
        MGZ_DownloadConso.Variables_Globales.Folder_Files = IO.Path.GetTempPath()
        MGZ_DownloadConso.Variables_Globales.CFG_Start_App_EN = False
        MGZ_DownloadConso.Variables_Globales.Date_Download = New Date(2026, 3, 4, 5, 6, 7)
        MGZ_DownloadConso.Variables_Globales.Retry_Download_Timer = 1234
        F.Save_Config_Reg()

        ' Each global gets a value different from the saved one, so the assertions can pass only
        ' if Load_Config_Form reads the saved values back.
        MGZ_DownloadConso.Variables_Globales.Folder_Files = ""
        MGZ_DownloadConso.Variables_Globales.CFG_Start_App_EN = True
        MGZ_DownloadConso.Variables_Globales.Date_Download = Nothing
        MGZ_DownloadConso.Variables_Globales.Retry_Download_Timer = -1
        F.Load_Config_Form()

        Assert.Equal(IO.Path.GetTempPath(), MGZ_DownloadConso.Variables_Globales.Folder_Files)
        Assert.False(MGZ_DownloadConso.Variables_Globales.CFG_Start_App_EN)
        Assert.Equal(New Date(2026, 3, 4, 5, 6, 7), MGZ_DownloadConso.Variables_Globales.Date_Download)
        Assert.Equal(1234, MGZ_DownloadConso.Variables_Globales.Retry_Download_Timer)
        F.Dispose()
    End Sub
    <Fact>
    Public Sub The_Schedule_Saved_By_The_Manager_Is_Read_And_Shown_In_The_Settings_Dialog()
        Executer(Sub() The_Schedule_Saved_By_The_Manager_Is_Read_And_Shown_In_The_Settings_Dialog_Corps())
    End Sub

    Private Sub The_Schedule_Saved_By_The_Manager_Is_Read_And_Shown_In_The_Settings_Dialog_Corps()
        ' The manager and the tool share one temporary folder, since the tool reads the
        ' preferences file the manager writes there.
        Dim Dossier As String = Manager_Start_Tests.Dossier_Temporaire()
        WindowsApplication1.Fichiers.Folder_Files = Dossier
        WindowsApplication1.Variables_Globales.Prefs_AutoDownload = WindowsApplication1.Variables_Globales.AUTODOWNLOAD_WEEKLY
        WindowsApplication1.Variables_Globales.Prefs_AutoDownloadJour = 3
        WindowsApplication1.Variables_Globales.Prefs_AutoDownloadHeure = 21
        Assert.True(WindowsApplication1.Fichiers.Save_Config_Prefs())

        MGZ_DownloadConso.Variables_Globales.Folder_Files = Dossier
        MGZ_DownloadConso.Variables_Globales.LG_Sel = 1
        Assert.True(MGZ_DownloadConso.Fichiers.Load_Config_Prefs())
        ' The tool reads the weekly setting saved by the manager as 4, with day 3 and hour 21
        ' unchanged.
        Assert.Equal(4, MGZ_DownloadConso.Variables_Globales.Prefs_AutoDownload)
        Assert.Equal(3, MGZ_DownloadConso.Variables_Globales.Prefs_AutoDownloadJour)
        Assert.Equal(21, MGZ_DownloadConso.Variables_Globales.Prefs_AutoDownloadHeure)

        Dim P As New MGZ_DownloadConso.Form_Params
        P.Show()
        ' Clicking OK shows the loaded schedule in L_Err and writes the shared folder to the
        ' GZDC_CFG_Folder registry value.
        P.But_Ok.PerformClick()
        Assert.Equal("Automatic download: once a week", P.L_Err.Text)
        Assert.Equal(Dossier, CStr(Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\MySelviVik\FormV2").GetValue("GZDC_CFG_Folder")))
    End Sub

    <Fact>
    Public Sub Without_Preferences_The_Settings_Dialog_Shows_The_Error()
        Executer(Sub() Without_Preferences_The_Settings_Dialog_Shows_The_Error_Corps())
    End Sub

    Private Sub Without_Preferences_The_Settings_Dialog_Shows_The_Error_Corps()
        ' A fresh temporary folder holds no preferences file, so Load_Config_Prefs returns False.
        MGZ_DownloadConso.Variables_Globales.Folder_Files = Manager_Start_Tests.Dossier_Temporaire()
        MGZ_DownloadConso.Variables_Globales.LG_Sel = 0
        Assert.False(MGZ_DownloadConso.Fichiers.Load_Config_Prefs())
        Dim P As New MGZ_DownloadConso.Form_Params
        P.Show()
        P.But_Ok.PerformClick()
        ' With LG_Sel 0, the dialog shows entry 0 of LG_ErrConfigFile.
        Assert.Equal(MGZ_DownloadConso.Langue.LG_ErrConfigFile(0), P.L_Err.Text)
    End Sub

    ''' <summary>
    ''' The hourly schedule check, past minute 5 of the hour, against the period the manager saved:
    ''' the hour is offset from now, and the last download made that many days ago.
    ''' </summary>
    <Theory>
    <InlineData(0, 0, 9, False)>
    <InlineData(2, 5, 1, True)>
    <InlineData(3, 0, 1, True)>
    <InlineData(3, 1, 1, False)>
    <InlineData(4, 0, 1, True)>
    <InlineData(5, 0, 1, True)>
    <InlineData(6, 0, 3, True)>
    <InlineData(6, 0, 2, False)>
    Public Sub The_Download_Is_Started_When_The_Period_Is_Due(ByVal Periode As Integer, ByVal Decalage_Heures As Integer, ByVal Jours_Depuis As Integer, ByVal Attendu As Boolean)
        Executer(Sub() The_Download_Is_Started_When_The_Period_Is_Due_Corps(Periode, Decalage_Heures, Jours_Depuis, Attendu))
    End Sub

    Private Sub The_Download_Is_Started_When_The_Period_Is_Due_Corps(ByVal Periode As Integer, ByVal Decalage_Heures As Integer, ByVal Jours_Depuis As Integer, ByVal Attendu As Boolean)
        Dim Debut As Date = Date.Now
        WindowsApplication1.Fichiers.Folder_Files = Manager_Start_Tests.Dossier_Temporaire()
        WindowsApplication1.Variables_Globales.Prefs_AutoDownload = Periode
        ' Mod 24 wraps the offset hour: at 23 h an offset of 1 saves hour 0. Period 4 saves
        ' today's weekday and period 5 today's date, so the day always matches; the other periods
        ' get day 3.
        WindowsApplication1.Variables_Globales.Prefs_AutoDownloadHeure = (Debut.Hour + Decalage_Heures) Mod 24
        WindowsApplication1.Variables_Globales.Prefs_AutoDownloadJour = If(Periode = 4, Debut.DayOfWeek, If(Periode = 5, Debut.Day, 3))
        Assert.True(WindowsApplication1.Fichiers.Save_Config_Prefs())
        Dim Outil As MGZ_DownloadConso.Form1 = Download_Job_Tests.Outil_Demarre()
        ' Clearing Start_Download and the retry timer leaves the saved schedule as the only thing
        ' that can start a download in this tick.
        MGZ_DownloadConso.Variables_Globales.Start_Download = False
        MGZ_DownloadConso.Variables_Globales.Retry_Download_Timer = -1
        MGZ_DownloadConso.Variables_Globales.Date_Download = Debut.AddDays(-Jours_Depuis)
        ' The minute is read before the tick, because in minutes 0 to 5 no download is expected
        ' whatever the row says.
        Dim Minute As Integer = Date.Now.Minute
        ' Timer1_Tick is not public, so it is found and run through reflection, with the timer as
        ' sender.
        Outil.GetType().GetMethod("Timer1_Tick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Outil, New Object() {Outil.Timer1, EventArgs.Empty})
        ' A Date_Download at or after Debut shows that a download ran in the tick. Row (3, 1, 1)
        ' saves the hour one past now and must keep the older date, while (6, 0, 3) downloads and
        ' (6, 0, 2) does not.
        Assert.Equal(Attendu And Minute > 5, MGZ_DownloadConso.Variables_Globales.Date_Download >= Debut)
        Outil.Timer1.Stop()
        Outil.Dispose()
    End Sub
End Class
