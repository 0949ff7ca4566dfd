<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Part 002, the tray download tool.
''' </summary>
Public Class Download_Tool_Tests
    <Fact>
    Public Sub Settings_Saved_In_The_Registry_Are_Read_Back_At_Start()
        Dim F As New MGZ_DownloadConso.Form1
        F.Load_Config_Form()
        MGZ_DownloadConso.Variables_Globales.Folder_Files = IO.Path.GetTempPath()
        MGZ_DownloadConso.Variables_Globales.CFG_Start_App_EN = False
        MGZ_DownloadConso.Variables_Globales.Date_Download = New Date(2026, 3, 4, 5, 6, 7)
        MGZ_DownloadConso.Variables_Globales.Retry_Download_Timer = 1234
        F.Save_Config_Reg()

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
End Class
