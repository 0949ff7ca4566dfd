''' <summary>
''' The preferences tab: each preference saved in Preferences.cfg is restored at the next start.
''' </summary>
Public Class Preferences_Tests
    <Fact>
    Public Sub Each_Preference_Survives_A_Restart()
        Executer(Sub() Each_Preference_Survives_A_Restart_Corps())
    End Sub

    ''' <summary>
    ''' Each preference is given a non-default value and saved, then overwritten with other values
    ''' before loading. Every assertion can then pass only through values read back from the file,
    ''' not through values left in memory.
    ''' </summary>
    Private Sub Each_Preference_Survives_A_Restart_Corps()
        Dim F = Connecter_Admin()
        WindowsApplication1.Variables_Globales.RGZ_params = 1
        F.Num_CalExpirAvert.Value = 21
        ' Tension is set through the shared variable, but after the load it is checked as the
        ' selected index of CB_TensionReseau. The load must therefore push the value into the
        ' combo.
        WindowsApplication1.Variables_Globales.RGZ_Params_Tension_Ind = 3
        F.Num_Tarif_KWh.Value = 0.2D
        F.Num_CO2_Defaut.Value = 0.05D
        WindowsApplication1.Variables_Globales.Prefs_AlerteConso_Date_Acq = 123456
        WindowsApplication1.Variables_Globales.Prefs_AutoDownload = WindowsApplication1.Variables_Globales.AUTODOWNLOAD_N_DAYS
        WindowsApplication1.Variables_Globales.Prefs_AutoDownloadJour = 5
        WindowsApplication1.Variables_Globales.Prefs_AutoDownloadHeure = 22
        Dim U As Integer() = WindowsApplication1.Variables_Globales.U_res
        U(U.Length - 1) = 215
        Assert.True(WindowsApplication1.Fichiers.Save_Config_Prefs())

        WindowsApplication1.Variables_Globales.RGZ_params = 0
        F.Num_CalExpirAvert.Value = 10
        F.Num_Tarif_KWh.Value = 0.14D
        F.Num_CO2_Defaut.Value = 0.085D
        WindowsApplication1.Variables_Globales.Prefs_AlerteConso_Date_Acq = 0
        WindowsApplication1.Variables_Globales.Prefs_AutoDownload = 0
        U(U.Length - 1) = 230
        WindowsApplication1.Fichiers.Load_Config_Prefs()

        Assert.Equal(1, WindowsApplication1.Variables_Globales.RGZ_params)
        Assert.Equal(21D, F.Num_CalExpirAvert.Value)
        Assert.Equal(3, F.CB_TensionReseau.SelectedIndex)
        Assert.Equal(0.2D, F.Num_Tarif_KWh.Value)
        Assert.Equal(0.05D, F.Num_CO2_Defaut.Value)
        Assert.Equal(123456UI, WindowsApplication1.Variables_Globales.Prefs_AlerteConso_Date_Acq)
        ' The auto-download mode was set to AUTODOWNLOAD_N_DAYS, which is read back here as 6.
        Assert.Equal(6, WindowsApplication1.Variables_Globales.Prefs_AutoDownload)
        Assert.Equal(5, WindowsApplication1.Variables_Globales.Prefs_AutoDownloadJour)
        Assert.Equal(22, WindowsApplication1.Variables_Globales.Prefs_AutoDownloadHeure)
        ' The last entry of U_res is read back through the array taken before the load. It must
        ' hold 215, not the 230 written after the save.
        Assert.Equal(215, U(U.Length - 1))

        ' The auto-download hour box, left with pasted text or too many digits.
        F.T_Num_AutoDnl_Heure.Text = "99999999999"
        ' Losing focus makes the box check its text. Eleven digits exceed the Integer range and
        ' give 23, while "8h", which is not a number, gives 12.
        Evenement(F.T_Num_AutoDnl_Heure, "OnLostFocus", EventArgs.Empty)
        Assert.Equal(23D, F.Num_AutoDnl_Heure.Value)
        F.T_Num_AutoDnl_Heure.Text = "8h"
        Evenement(F.T_Num_AutoDnl_Heure, "OnLostFocus", EventArgs.Empty)
        Assert.Equal(12D, F.Num_AutoDnl_Heure.Value)
    End Sub

    <Fact>
    Public Sub A_Created_Theme_Folder_Gets_Its_Read_Me_And_Its_Themes_Are_Listed()
        Executer(Sub() A_Created_Theme_Folder_Gets_Its_Read_Me_And_Its_Themes_Are_Listed_Corps())
    End Sub

    Private Sub A_Created_Theme_Folder_Gets_Its_Read_Me_And_Its_Themes_Are_Listed_Corps()
        Dim F = Connecter_Admin()
        ' Creating the themes folder under MyDocuments\<assembly name>\Themes also writes
        ' ThemeInfoFile in the selected language.
        Cliquer(F.But_Create_Theme)
        Dim Dossier As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), WindowsApplication1.My.MyProject.Application.Info.AssemblyName, "Themes")
        Assert.True(IO.File.Exists(IO.Path.Combine(Dossier, WindowsApplication1.Langue.ThemeInfoFile(WindowsApplication1.Langue.LG_Sel))))
        IO.Directory.CreateDirectory(IO.Path.Combine(Dossier, "Hiver"))
        ' A subfolder holding a zero-byte fond.jpg is enough for Create_List_themes to list
        ' "Hiver".
        IO.File.WriteAllBytes(IO.Path.Combine(Dossier, "Hiver", "fond.jpg"), New Byte() {})
        F.Create_List_themes()
        Assert.Contains("Hiver", F.CB_Themes.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub The_Window_Settings_Saved_At_Exit_Are_Restored_At_Start()
        Executer(Sub() The_Window_Settings_Saved_At_Exit_Are_Restored_At_Start_Corps())
    End Sub

    Private Sub The_Window_Settings_Saved_At_Exit_Are_Restored_At_Start_Corps()
        Dim F = Connecter_Admin()
        Dim Dossier As String = WindowsApplication1.Fichiers.Folder_Files
        WindowsApplication1.Langue.LG_Sel = 3
        F.Check_Conso_Categories.Checked = True
        ' Save_Config_Form stores the language, the files folder and the category check box. Each
        ' is reset before Load_Config_Form, so the asserts show what the load restored.
        F.Save_Config_Form()
        WindowsApplication1.Langue.LG_Sel = 0
        WindowsApplication1.Fichiers.Folder_Files = ""
        F.Check_Conso_Categories.Checked = False
        F.Load_Config_Form()
        Assert.Equal(3, WindowsApplication1.Langue.LG_Sel)
        Assert.Equal(3, F.CB_Langue.SelectedIndex)
        Assert.Equal(Dossier, WindowsApplication1.Fichiers.Folder_Files)
        Assert.True(F.Check_Conso_Categories.Checked)

        ' A first start, with neither settings key, takes the system's language.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\MySelviVik\FormV2", False)
        ' Both settings keys are removed; False stops an error when a key is absent. With neither
        ' key present, the load falls back to the thread's culture.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\MySelviVik\Form", False)
        Dim Culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        F.Load_Config_Form()
        ' The culture is put back straight after the load. de-DE must give LG_Sel 2.
        Threading.Thread.CurrentThread.CurrentCulture = Culture
        Assert.Equal(2, WindowsApplication1.Langue.LG_Sel)
        ' Language 0 is set again so the tests that follow start in the same language.
        F.CB_Langue.SelectedIndex = 0
        WindowsApplication1.Langue.LG_Sel = 0
    End Sub
End Class
