''' <summary>
''' The consumption tab: a plug picked in its tree, its readings collected from the stand-in
''' master plug, and the hourly buffer the graphs draw from.
''' </summary>
Public Class Consumption_Tests
    <Fact>
    Public Sub A_Plug_Picked_In_The_Tree_Is_Collected_And_Summed()
        Executer(Sub() A_Plug_Picked_In_The_Tree_Is_Collected_And_Summed_Corps())
    End Sub

    Private Sub A_Plug_Picked_In_The_Tree_Is_Collected_And_Summed_Corps()
        Dim Port As Integer = Download_Job_Tests.Demarrer_Prise()
        ' A network whose one plug answers on the port just started.
        Dim F = Download_Job_Tests.Reseau_Sur_Prise(Port)
        F.Create_TV_Reseau()
        ' Requests a rebuild of the consumption tree, which happens when the tab is selected, so
        ' it is set before switching.
        WindowsApplication1.Variables_Globales.Req_Rebuild_TV_conso = True
        F.TabControl1.SelectedIndex = WindowsApplication1.Variables_Globales.Onglets.Conso
        Application.DoEvents()
        ' Raises AfterSelect on the plug node three levels down. The four selection indexes are
        ' joined into one string so a single assert shows them all, with Loc left at -1.
        Evenement(F.TV_GZ_Conso, "OnAfterSelect", New TreeViewEventArgs(F.TV_GZ_Conso.Nodes(0).Nodes(0).Nodes(0)))
        Assert.Equal("0 0 -1 0", WindowsApplication1.Variables_Globales.ResGZConso_sel & " " & WindowsApplication1.Variables_Globales.GroupGZConso_sel & " " & WindowsApplication1.Variables_Globales.LocGZConso_Sel & " " & WindowsApplication1.Variables_Globales.GZConso_sel)
        Assert.True(F.But_Conso_live.Enabled)

        Cliquer(F.But_Collecte_Conso)
        Dim Prise = WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0)
        Assert.True(Prise.Conso_Count >= 8)
        Sync_Tests.Trame(&H60, 24)
        Dim Total As Double = 0
        ' The last 24 slots of Consos_Watt, 87816 through 87839, are summed, and at least one must
        ' hold energy.
        For h As Integer = 87839 - 23 To 87839
            Total += WindowsApplication1.Variables_Globales.Consos_Watt(h).NRJ1_00
        Next
        Assert.True(Total > 0)
        Assert.Equal(WindowsApplication1.Langue.LG_GZ_1GZ_Sel(WindowsApplication1.Langue.LG_Sel), F.L_Consos_NbGZ.Text)
        Dim Jour As Date = Date.Today.AddDays(-3)
        F.MonthCalendar2.SetDate(Jour)
        ' The scroll bar value is the number of whole days from MinDate to the picked date, here
        ' three days back.
        Assert.Equal(CInt((Jour - F.MonthCalendar2.MinDate.Date).TotalDays), F.HScrollBar_Consos.Value)

        Dim Csv As String = IO.Path.Combine(Manager_Start_Tests.Dossier_Temporaire(), "Maison.csv")
        WindowsApplication1.Fichiers.Save_Conso_Csv(Csv)
        Dim Lignes() As String = IO.File.ReadAllLines(Csv, Text.Encoding.Default)
        Assert.Equal("MySelviVik", Lignes(0))
        ' The CSV starts with a fixed title line, and some line starts with the localized export
        ' label followed by '#'.
        Assert.Contains(Lignes, Function(L) L.StartsWith(WindowsApplication1.Langue.LG_ExportConso(WindowsApplication1.Langue.LG_Sel) & "#"))

        ' The alert is enabled with a threshold of 0.001 kWh and the acknowledgement date is
        ' cleared, so Control_Alerte_Conso raises it and But_Acquit_Alarm must clear it.
        Prise.Conso_Alerte_En = True
        Prise.Conso_Alerte_kWh = 0.001
        WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0) = Prise
        WindowsApplication1.Variables_Globales.Prefs_AlerteConso_Date_Acq = 0
        F.Control_Alerte_Conso()
        Assert.True(WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0).Conso_Alerte_Present)
        Cliquer(F.But_Acquit_Alarm)
        Assert.False(WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0).Conso_Alerte_Present)

        ' One hour short of the 87840-hour cap and three hours old, the history drops its oldest
        ' hours and keeps each other hour on its date.
        Dim Repere As Integer = Prise.Conso_Last_GZDate - 12 - 4 * (87838 - 1000)
        With WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0)
            ' ReDim makes indexes 0 to 87838, that is 87839 records. The last date is moved back
            ' 12 units, and record 1000 gets a value to follow.
            ReDim .Conso(87838)
            .Conso_Count = 87839
            .Conso_Last_GZDate -= 12
            .Conso(1000).Energy1.ValueP1_00 = 4321
        End With
        Cliquer(F.But_Collecte_Conso)
        With WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0)
            Assert.Equal(87840, .Conso_Count)
            ' Repere is record 1000's date. If the collection brings the last date forward the 12
            ' units again, (Last - Repere) \ 4 = 3 + 86838 = 86841 and the value sits at 87839 -
            ' 86841 = 998. Three new hours make 87842 records, and the 2 over the cap are dropped.
            Assert.Equal(4321, .Conso(87839 - (.Conso_Last_GZDate - Repere) \ 4).Energy1.ValueP1_00)
        End With
    End Sub

    <Fact>
    Public Sub The_Fly_Overs_Wait_For_A_Network_And_Part_Their_Labels_From_The_Values()
        Executer(Sub() The_Fly_Overs_Wait_For_A_Network_And_Part_Their_Labels_From_The_Values_Corps())
    End Sub

    Private Sub The_Fly_Overs_Wait_For_A_Network_And_Part_Their_Labels_From_The_Values_Corps()
        ' No network exists yet, so a move over the 40-day chart must leave P_Fly_Conso hidden.
        Dim F = Connecter_Admin()
        WindowsApplication1.Variables_Globales.ResGZConso_sel = -1
        WindowsApplication1.Variables_Globales.GroupGZConso_sel = -1
        WindowsApplication1.Variables_Globales.GZConso_sel = -1
        F.TabControl1.SelectedIndex = WindowsApplication1.Variables_Globales.Onglets.Conso
        Application.DoEvents()
        Evenement(F.Pic_Consos_40_Days, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 40, 50, 0))
        Assert.False(F.P_Fly_Conso.Visible)

        Download_Job_Tests.Reseau_Sur_Prise(1)
        WindowsApplication1.Variables_Globales.ResGZConso_sel = 0
        WindowsApplication1.Variables_Globales.GroupGZConso_sel = 0
        WindowsApplication1.Variables_Globales.GZConso_sel = 0
        ' LG_Sel 0 picks the language the expected label texts are written in.
        WindowsApplication1.Langue.LG_Sel = 0
        Evenement(F.Pic_Consos_40_Days, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 40, 50, 0))
        Assert.StartsWith("Total : 0", F.L_Fly2.Text)
        Evenement(F.Pic_Conso_Courbe, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 6 * 22 + 2, 50, 0))
        ' The quarter-hour range is kept in the private field Conso_Plage_15mn, so it is read by
        ' reflection.
        Dim Plage = GetType(WindowsApplication1.Form1).GetField("Conso_Plage_15mn", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Assert.Equal("Période 6:00 - 6:15", Plage.GetValue(F))
    End Sub

    ''' <summary>
    ''' Each pair of plug Type and Hi_Firmware runs the same collection. Only the Trame call
    ''' afterwards differs between them.
    ''' </summary>
    <Theory>
    <InlineData(1, 2)>
    <InlineData(10, 3)>
    Public Sub The_Older_Single_Phase_And_The_Three_Phase_Readings_Are_Collected(ByVal Genre As Integer, ByVal Firmware As Integer)
        Executer(Sub() The_Older_Single_Phase_And_The_Three_Phase_Readings_Are_Collected_Corps(Genre, Firmware))
    End Sub

    Private Sub The_Older_Single_Phase_And_The_Three_Phase_Readings_Are_Collected_Corps(ByVal Genre As Integer, ByVal Firmware As Integer)
        Dim Port As Integer = Download_Job_Tests.Demarrer_Prise()
        Dim F = Download_Job_Tests.Reseau_Sur_Prise(Port)
        WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0).Type = Genre
        WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0).Hi_Firmware = Firmware
        F.Create_TV_Reseau()
        WindowsApplication1.Variables_Globales.Req_Rebuild_TV_conso = True
        F.TabControl1.SelectedIndex = WindowsApplication1.Variables_Globales.Onglets.Conso
        Application.DoEvents()
        Evenement(F.TV_GZ_Conso, "OnAfterSelect", New TreeViewEventArgs(F.TV_GZ_Conso.Nodes(0).Nodes(0).Nodes(0)))
        Cliquer(F.But_Collecte_Conso)
        Dim Prise = WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0)
        Assert.True(Prise.Conso_Count >= 1)
        If Genre = 10 Then Sync_Tests.Trame(&H5E, 27) Else Sync_Tests.Trame(&H6, 22)
        Dim Total As Double = 0
        For h As Integer = 87839 - 23 To 87839
            Total += WindowsApplication1.Variables_Globales.Consos_Watt(h).NRJ1_00
        Next
        Assert.True(Total > 0)
    End Sub

    <Fact>
    Public Sub The_Consumption_CSV_Is_Mailed_To_The_Address_Given()
        Executer(Sub() The_Consumption_CSV_Is_Mailed_To_The_Address_Given_Corps())
    End Sub

    Private Sub The_Consumption_CSV_Is_Mailed_To_The_Address_Given_Corps()
        ' Receiver for the mail, and its port is given to the user's SMTP setting below.
        Dim Serveur As New Smtp_Sink
        Download_Job_Tests.Reseau_Sur_Prise(1)
        Dim U As New WindowsApplication1.Form_Add_User
        U.Mode = "ADDUSER"
        U.Show()
        U.T_Login.Text = "Max"
        U.T_User_Password1.Text = "pw"
        U.T_User_Password2.Text = "pw"
        U.T_Mail_Address.Text = "max@example.org"
        U.T_Mail_SMTP.Text = "127.0.0.1:" & Serveur.Port
        U.T_Mail_User.Text = "max"
        U.T_Mail_Password.Text = "pw"
        U.Combo_privilege.SelectedIndex = 0
        ' Memorize_USer must accept the new user. User_Selected then points to the last user, the
        ' one just added.
        Assert.True(U.Memorize_USer())
        U.Dispose()
        WindowsApplication1.Variables_Globales.User_Selected = WindowsApplication1.Variables_Globales.Nb_Users - 1
        WindowsApplication1.Variables_Globales.ResGZConso_sel = 0
        Dim M As New WindowsApplication1.Form_SendMailFile
        M.Show()
        M.T_Mail.Text = "bureau@example.org"
        ' OK answers the message box raised after sending. The received text must carry the
        ' recipient and the attached Maison.csv.
        Repondre_Message(DialogResult.OK)
        Cliquer(M.But_Send)
        Dim Recu As String = Serveur.Message(10000)
        Assert.Contains("bureau@example.org", Recu)
        Assert.Contains("Maison.csv", Recu)
    End Sub

    ''' <summary>
    ''' What a master writes on the key for one plug: its ID, the current hour, then one hour
    ''' record a value, oldest first, each with four equal quarters at 230 V; of the current hour
    ''' only the quarters flagged in Quarts_Finis are finished.
    ''' </summary>
    Private Shared Function Fiche(ByVal Id As UInteger, ByVal Quarts_Finis As Byte, ByVal ParamArray Quarts() As Integer) As Byte()
        ' Layout: the 4-byte ID from BitConverter, the current GZDate in three bytes low first,
        ' the hour count, then a zero byte. Each hour follows as a flags byte (&HF for every hour
        ' but the last), a 1, the voltage 23000 low byte first, and four 16-bit quarter values.
        ' Two hours make 9 + 2 * 12 = 33 bytes.
        Dim Maintenant As Integer = WindowsApplication1.Utils.Convert_DateToGZDate(Date.Now)
        Dim Octets As New List(Of Byte)(BitConverter.GetBytes(Id))
        Octets.AddRange({CByte(Maintenant And &HFF), CByte((Maintenant >> 8) And &HFF), CByte(Maintenant >> 16), CByte(Quarts.Length), 0})
        For n As Integer = 0 To Quarts.Length - 1
            Dim Quart As Integer = Quarts(n)
            Octets.AddRange({If(n = Quarts.Length - 1, Quarts_Finis, CByte(&HF)), 1, CByte(23000 And &HFF), CByte(23000 >> 8)})
            For q As Integer = 0 To 3
                Octets.AddRange({CByte(Quart And &HFF), CByte(Quart >> 8)})
            Next
        Next
        Return Octets.ToArray()
    End Function

    Private Shared Sub Cle_Lue(ByVal ParamArray Fiches()() As Byte)
        Dim Cle As String = IO.Path.Combine(Manager_Start_Tests.Dossier_Temporaire(), "MGZ") & IO.Path.DirectorySeparatorChar
        IO.Directory.CreateDirectory(Cle)
        ' Every record is concatenated into one .gz4 file, and the folder path, ending with a
        ' separator, is passed to Load_Conso_Gz4.
        IO.File.WriteAllBytes(Cle & "9E000001.gz4", Fiches.SelectMany(Function(F) F).ToArray())
        WindowsApplication1.My.MyProject.Forms.Form_Download_Conso.Load_Conso_Gz4(Cle)
    End Sub

    <Fact>
    Public Sub Readings_A_Master_Wrote_On_The_Key_Are_Read_Summed_And_Exported_By_The_Hour()
        Executer(Sub() Readings_A_Master_Wrote_On_The_Key_Are_Read_Summed_And_Exported_By_The_Hour_Corps())
    End Sub

    Private Sub Readings_A_Master_Wrote_On_The_Key_Are_Read_Summed_And_Exported_By_The_Hour_Corps()
        Download_Job_Tests.Reseau_Sur_Prise(1)
        ' Two hours, 3570 then 7139. With Quarts_Finis 1, only the first quarter of the current
        ' hour counts as finished.
        Cle_Lue(Fiche(&H9E000001UI, 1, 3570, 7139))
        Dim Prise = WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0)
        Assert.Equal(2, Prise.Conso_Count)
        Assert.Equal(WindowsApplication1.Utils.Convert_DateToGZDate(Date.Now), Prise.Conso_Last_GZDate)
        Assert.Equal(229992, Prise.Conso(1).Energy1.ValueP1_45)

        WindowsApplication1.Variables_Globales.ResGZConso_sel = 0
        WindowsApplication1.Variables_Globales.GroupGZConso_sel = 0
        WindowsApplication1.Variables_Globales.GZConso_sel = 0
        WindowsApplication1.My.MyProject.Forms.Form1.Calcul_Conso_GZ()
        ' Today's hours fill the last 24 slots, with hour 0 at 87816. At 14 h, for example, 87839
        ' - 9 = 87830.
        Dim Heure As Integer = 87839 - (23 - Date.Now.Hour)
        Assert.Equal(229.992, WindowsApplication1.Variables_Globales.Consos_Watt(Heure).NRJ1_00, 3)
        ' The current hour carries 229.992 on its :00 quarter only, the previous hour 115.012 per
        ' quarter, and two hours back nothing.
        Assert.Equal(0, WindowsApplication1.Variables_Globales.Consos_Watt(Heure).NRJ1_30)
        Assert.Equal(115.012, WindowsApplication1.Variables_Globales.Consos_Watt(Heure - 1).NRJ1_00, 3)
        Assert.Equal(0, WindowsApplication1.Variables_Globales.Consos_Watt(Heure - 2).NRJ1_00)

        Dim Csv As String = IO.Path.Combine(Manager_Start_Tests.Dossier_Temporaire(), "heures.csv")
        WindowsApplication1.Fichiers.Save_Conso_Csv_Heures(Csv)
        Dim Lignes() As String = IO.File.ReadAllLines(Csv, Text.Encoding.Default)
        Assert.Contains(Lignes, Function(L) L.EndsWith(String.Format(";{0:0.000}", 229.992)))
        ' The full previous hour sums to 4 * 115.012 = 460.048. The day CSV totals (229.992 +
        ' 460.048) / 1000 = 0.690 kWh, but only 0.23 when the current hour is 0, because the
        ' earlier hour then falls on the previous day.
        Assert.Contains(Lignes, Function(L) L.EndsWith(String.Format(";{0:0.000}", 460.048)))
        WindowsApplication1.Fichiers.Save_Conso_Csv(Csv)
        Lignes = IO.File.ReadAllLines(Csv, Text.Encoding.Default)
        Assert.Contains(Lignes, Function(L) L.EndsWith(String.Format(";{0:0.000}", If(Date.Now.Hour = 0, 0.23, 0.69))))
    End Sub

    <Fact>
    Public Sub The_Network_Total_And_The_Comparator_Keep_The_Plugs_The_Category_Filter_Lets_Through()
        Executer(Sub() The_Network_Total_And_The_Comparator_Keep_The_Plugs_The_Category_Filter_Lets_Through_Corps())
    End Sub

    Private Sub The_Network_Total_And_The_Comparator_Keep_The_Plugs_The_Category_Filter_Lets_Through_Corps()
        Dim F = Download_Job_Tests.Reseau_Sur_Prise(1)
        F.TV_Reseau.SelectedNode = F.TV_Reseau.Nodes(0).Nodes(0)
        Cliquer(F.But_Add_Priz)
        ' The second plug's MAC ends in 9E000002, the ID of the second key record below.
        WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(1).MAC = &HDCAD9E000002UL
        WindowsApplication1.Variables_Globales.Categories_count = 0
        F.Create_TV_Reseau()
        F.TV_Reseau.SelectedNode = F.TV_Reseau.Nodes(0).Nodes(0).Nodes(1)
        Cliquer(F.But_Add_Cat1)
        Repondre("Form_New_Categorie", Sub(D)
                                           CType(D, WindowsApplication1.Form_New_Categorie).T_Category.Text = "Chauffage"
                                           D.DialogResult = DialogResult.OK
                                       End Sub)
        Cliquer(F.NouvelleCatégorieToolStripMenuItem)
        ' Both plugs get one finished hour: 7139 on the first and 3570 on the second.
        Cle_Lue(Fiche(&H9E000001UI, &HF, 7139), Fiche(&H9E000002UI, &HF, 3570))

        WindowsApplication1.Variables_Globales.Req_Rebuild_TV_conso = True
        F.TabControl1.SelectedIndex = WindowsApplication1.Variables_Globales.Onglets.Conso
        Application.DoEvents()
        Evenement(F.TV_GZ_Conso, "OnAfterSelect", New TreeViewEventArgs(F.TV_GZ_Conso.Nodes(0)))
        Dim Heure As Integer = 87839 - (23 - Date.Now.Hour)
        ' With the network node selected, the quarter total is 229.992 + 115.012 = 345.004.
        Assert.Equal(345.004, WindowsApplication1.Variables_Globales.Consos_Watt(Heure).NRJ1_15, 3)

        Dim Dossier As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "/MySelviVik/Config/Comp/"
        IO.Directory.CreateDirectory(Dossier)
        IO.File.Copy(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(WindowsApplication1.Form1).Assembly.Location), "Config/Comp/Comparateur.html"), Dossier & "Comparateur.html", True)
        WindowsApplication1.Variables_Globales.Compare_Win_Count = 0
        Cliquer(F.But_Comparateur)
        ' Four quarters of 345.004 give 1.380 kWh on the comparator page. The page is
        ' Comparateur_1.html because the count starts from 0.
        Assert.Contains(String.Format("{0:0.000} kWh", 1.38), IO.File.ReadAllText(Dossier & "Comparateur_1.html", Text.Encoding.Default))
        F.MonthCalendar2.SetDate(Date.Today.AddDays(-2))
        ' By the same day count from MinDate, two days back gives 3657, so MinDate lies 3659 days
        ' before today.
        Assert.Equal(3657, F.HScrollBar_Consos.Value)

        F.Check_Conso_Categories.Checked = True
        ' Unchecking the category holding the second plug leaves the first plug's 229.992 alone in
        ' the total.
        F.TV_Categories.Nodes(0).Checked = False
        F.Calcul_Conso_GZ()
        Assert.Equal(229.992, WindowsApplication1.Variables_Globales.Consos_Watt(Heure).NRJ1_15, 3)
    End Sub
End Class
