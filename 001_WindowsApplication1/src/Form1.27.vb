' Handles several actions of the main form: building a two-period consumption comparison window,
' turning a device type code into a label and image index, opening modal dialogs through Form_Mask
' and refreshing the tree and info panels when they close, exporting network info under a
' password, and letting the user drag four panels inside the form. The comparison reads the
' current selection indices and tree nodes, sums hourly values by day index counted from
' MonthCalendar2.MinDate, and passes the formatted strings to a new Form_Comparateur before
' showing it. The drag handlers share per-panel fields that MouseDown sets, MouseMove updates and
' MouseUp clears, so MouseDown must come before any movement. The modal actions share one order:
' hand over the selection, show the dialog, then refresh the views.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one comparison window from the current network, group and location selection, the
    ''' checked categories and two date ranges, then shows it without blocking. The first range's
    ''' total is the reference: the second range is compared against it for the difference, the
    ''' percentage, the CO2 figure and the cost.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles But_Comparateur.Click
        Dim DateTimeNow As DateTime = DateTime.Now
        Dim Comparateur As Form_Comparateur
        Dim i, Idx_NRJ1, Idx_Price As Integer
        Dim p As Integer
        Dim Statut As Integer
        Dim h, j As Integer
        Dim NRJ1_Tot1, NRJ1_Tot2 As Double
        Dim NRJ1_Consumption As TimeSpan
        Dim NRJ1_val1, NRJ1_Diff, NRJ1_CO2, NRJ1_Evolution As Double
        Dim Idx_FromDate1, Idx_ToDate1, Idx_FromDate2, Idx_ToDate2 As Integer
        Dim Str_NRJ1, Str_Tot As String
        Dim Str_Money, Str_CO2, Str_Evol As String
        Dim Val, Diff As Double

        ' The MinDate set just below is also the origin of every day index computed later in this
        ' method, so all four date pickers are measured from it.
        DTP_Conso_Day_Event = False

        MonthCalendar2.MaxDate = New Date(DateTimeNow.Year, DateTimeNow.Month, DateTimeNow.Day, 23, 59, 59, 99)
        ' Day index 0 is midnight 3659 days before today; with MaxDate at the end of today, the
        ' valid indices run from 0 to 3659.
        MonthCalendar2.MinDate = New Date(DateTimeNow.Year, DateTimeNow.Month, DateTimeNow.Day, 0, 0, 0, 0).Subtract(New TimeSpan(3659, 0, 0, 0))   ' we go back to 10 years
        ' The range is set: the user's next pick of a day is handled again.
        DTP_Conso_Day_Event = True

        ' This flag is set before the guards, so it changes even when the method exits early.
        Conso_Event_EN = True

        ' A negative network index means nothing is selected, so no window is opened.
        If ResGZConso_sel < 0 Then Exit Sub

        ' At most ten comparison windows are opened. Each new one takes the incremented count as
        ' its Html_index, so the values run from 1 to 10.
        If Compare_Win_Count >= 10 Then Exit Sub

        Comparateur = New Form_Comparateur
        Compare_Win_Count = Compare_Win_Count + 1
        Comparateur.Html_index = Compare_Win_Count


        ' The logo path is passed on only when the file exists; otherwise the window gets an empty
        ' string.
        If File.Exists(logo_accueil) = True Then
            Comparateur.Str_Logo = logo_accueil
        Else
            Comparateur.Str_Logo = ""
        End If

        Comparateur.Str_Module = L_Consos_NbGZ.Text
        Comparateur.L_Title.Text = L_Conso_RGZ_Sel.Text
        Comparateur.Str_Reseau = RGZ(ResGZConso_sel).Name
        ' A negative group index takes the localized label for an empty group instead of reading
        ' the Groups array.
        If GroupGZConso_sel >= 0 Then
            Comparateur.Str_Groupe = RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Name
        Else
            Comparateur.Str_Groupe = LG_GroupeVideComp(LG_Sel)
        End If

        ' Location label: with a location and no device selected, the selected tree node's own
        ' text; with location 0 and a device selected, "---"; any other location and device pair
        ' takes the text of the selected node's parent, which assumes the selected node has one.
        If LocGZConso_Sel >= 0 Then
            If LocGZConso_Sel >= 0 AndAlso GZConso_sel = -1 Then
                Comparateur.Str_Localisation = TV_GZ_Conso.SelectedNode.Text
            ElseIf LocGZConso_Sel = 0 And GZConso_sel >= 0 Then
                Comparateur.Str_Localisation = "---"
            Else
                Comparateur.Str_Localisation = TV_GZ_Conso.SelectedNode.Parent.Text
            End If
        Else
            Comparateur.Str_Localisation = LG_LocalisationVideComp(LG_Sel)
        End If

        ' The category text is an HTML fragment of checked tree paths joined by "<br>", such as
        ' "A<br>A/B<br>A/B/C". It relies on the first Categories_count tree nodes and their
        ' children being in the same order as the Categories array and its Cat2 and Cat3 counts.
        Str_NRJ1 = ""
        If Check_Conso_Categories.Checked = True Then
            If Categories_count > 0 Then
                For i = 0 To Categories_count - 1
                    If TV_Categories.Nodes(i).Checked = True Then
                        If Str_NRJ1 <> "" Then
                            Str_NRJ1 = Str_NRJ1 + "<br>"
                        End If
                        Str_NRJ1 = Str_NRJ1 + TV_Categories.Nodes(i).Text
                    End If
                    If Categories(i).Cat2_Count > 0 Then
                        For j = 0 To Categories(i).Cat2_Count - 1
                            If TV_Categories.Nodes(i).Nodes(j).Checked = True Then
                                If Str_NRJ1 <> "" Then
                                    Str_NRJ1 = Str_NRJ1 + "<br>"
                                End If
                                Str_NRJ1 = Str_NRJ1 + TV_Categories.Nodes(i).Text + "/" + TV_Categories.Nodes(i).Nodes(j).Text
                            End If
                            If Categories(i).Cat2(j).Cat3_Count > 0 Then
                                For p = 0 To Categories(i).Cat2(j).Cat3_Count - 1
                                    If TV_Categories.Nodes(i).Nodes(j).Nodes(p).Checked = True Then
                                        If Str_NRJ1 <> "" Then
                                            Str_NRJ1 = Str_NRJ1 + "<br>"
                                        End If
                                        Str_NRJ1 = Str_NRJ1 + TV_Categories.Nodes(i).Text + "/" + TV_Categories.Nodes(i).Nodes(j).Text + "/" + TV_Categories.Nodes(i).Nodes(j).Nodes(p).Text
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
            End If
            ' The node at index Categories_count sits after the category nodes and is read even
            ' when Categories_count is 0. Trimming removes any leading or trailing "<" and ">"
            ' from its text.
            If TV_Categories.Nodes(Categories_count).Checked = True Then   ' node other 
                If Str_NRJ1 <> "" Then
                    Str_NRJ1 = Str_NRJ1 + "<br>"
                End If
                Str_NRJ1 = Str_NRJ1 + TV_Categories.Nodes(Categories_count).Text.Trim("<"c).Trim(">"c)
            End If
        Else
            ' When category filtering is off, the window gets the localized "no filter" label.
            Str_NRJ1 = LG_NoFilter(LG_Sel)
        End If
        Comparateur.Str_Categories = Str_NRJ1

        NRJ1_Tot1 = 0
        NRJ1_Tot2 = 0

        ' A day index is the number of whole days from MinDate. For example, a picker value 5 days
        ' and 6 hours after MinDate gives TotalDays 5.25, which Fix truncates to 5.
        NRJ1_Consumption = New TimeSpan(DTP_Du_1.Value.Ticks - MonthCalendar2.MinDate.Ticks)
        Idx_FromDate1 = CInt(Fix(NRJ1_Consumption.TotalDays))
        NRJ1_Consumption = New TimeSpan(DTP_Au_1.Value.Ticks - MonthCalendar2.MinDate.Ticks)
        Idx_ToDate1 = CInt(Fix(NRJ1_Consumption.TotalDays))

        ' Both ends are included, and each day adds its 24 hourly values at index day*24+h. Days 5
        ' to 6 read hours 120 to 167, which is 48 values.
        For i = Idx_FromDate1 To Idx_ToDate1
            Idx_NRJ1 = i * 24
            For h = 0 To 23
                NRJ1_Tot1 = NRJ1_Tot1 + Conso_Get_Moy_Hour_NRJ1(Idx_NRJ1 + h)
            Next
        Next

        Comparateur.Str_Monnaie = CB_Monnaie.Text

        ' Day, month and year go to the localized format string as arguments 0, 1 and 2; any space
        ' the format produces, such as padding, is turned into a zero.
        Comparateur.Str_DateDu1 = String.Format(Lg_Format_Date(LG_Sel), DTP_Du_1.Value.Day, DTP_Du_1.Value.Month, DTP_Du_1.Value.Year).Replace(" ", "0")
        Comparateur.Str_DateAu1 = String.Format(Lg_Format_Date(LG_Sel), DTP_Au_1.Value.Day, DTP_Au_1.Value.Month, DTP_Au_1.Value.Year).Replace(" ", "0")
        Comparateur.Str_DateDu2 = String.Format(Lg_Format_Date(LG_Sel), DTP_Du_2.Value.Day, DTP_Du_2.Value.Month, DTP_Du_2.Value.Year).Replace(" ", "0")
        Comparateur.Str_DateAu2 = String.Format(Lg_Format_Date(LG_Sel), DTP_Au_2.Value.Day, DTP_Au_2.Value.Month, DTP_Au_2.Value.Year).Replace(" ", "0")

        ' The hourly sum is divided by 1000 and shown with three decimals, so a total of 12345
        ' becomes "12.345".
        NRJ1_val1 = Convert.ToDouble(NRJ1_Tot1) / 1000
        Str_Tot = String.Format("{0:0.000}", NRJ1_val1)
        Comparateur.Str_Conso1 = Str_Tot

        ' The second range uses the same day indexing and hourly summing as the first.
        NRJ1_Consumption = New TimeSpan(DTP_Du_2.Value.Ticks - MonthCalendar2.MinDate.Ticks)
        Idx_FromDate2 = CInt(Fix(NRJ1_Consumption.TotalDays))
        NRJ1_Consumption = New TimeSpan(DTP_Au_2.Value.Ticks - MonthCalendar2.MinDate.Ticks)
        Idx_ToDate2 = CInt(Fix(NRJ1_Consumption.TotalDays))
        For i = Idx_FromDate2 To Idx_ToDate2
            Idx_NRJ1 = i * 24
            For h = 0 To 23
                NRJ1_Tot2 = NRJ1_Tot2 + Conso_Get_Moy_Hour_NRJ1(Idx_NRJ1 + h)
            Next
        Next

        Val = Convert.ToDouble(NRJ1_Tot2) / 1000
        Str_Tot = String.Format("{0:0.000}", Val)
        Comparateur.Str_Conso2 = Str_Tot

        NRJ1_Evolution = 0
        ' The difference is kept as a magnitude; the sign and colour are added further down from
        ' comparing the two totals.
        NRJ1_Diff = Math.Abs(Val - NRJ1_val1)
        ' The percentage needs both totals to be nonzero. For example, 2.000 then 2.500 gives
        ' (2.5/2 - 1)*100 = 25, shown as "+25.00"; a fall to 1.500 gives "-25.00".
        If Val <> 0 AndAlso NRJ1_val1 <> 0 Then
            NRJ1_Evolution = ((Val / NRJ1_val1) - 1) * 100  ' %
            If NRJ1_Evolution >= 0 Then
                Comparateur.Str_Evolution = String.Format("+{0:0.00}", NRJ1_Evolution)
            Else
                Comparateur.Str_Evolution = String.Format("{0:0.00}", NRJ1_Evolution)
            End If

        Else
            Comparateur.Str_Evolution = "N/A"

        End If

        ' The CO2 figure is the absolute difference times the factor in Num_CO2_Defaut, with three
        ' decimals.
        Diff = NRJ1_Diff * Convert.ToDouble(Num_CO2_Defaut.Value)
        Str_CO2 = String.Format("{0:0.000}", Diff)
        Comparateur.Str_CO2 = Str_CO2

        ' Str_Money holds the absolute difference itself, and Str_Evol holds that difference times
        ' the tariff with two decimals; both are given a sign below.
        Str_Money = String.Format("{0:0.000}", NRJ1_Diff)
        Diff = NRJ1_Diff * Convert.ToDouble(Num_Tarif_KWh.Value)
        Str_Evol = String.Format("{0:0.00}", Diff)

        ' A lower second total gets "red" and a "-" prefix on the difference, cost and CO2; a
        ' higher one gets "green" and "+". For example, 2.000 then 1.500 gives "-0.500" on the
        ' difference.
        If Val < NRJ1_val1 Then
            Comparateur.Couleur1 = "red"
            Comparateur.Str_ConsoElec = "-" + Str_Money
            Comparateur.Str_Depense = "-" + Str_Evol
            Comparateur.Str_CO2 = "-" + Comparateur.Str_CO2

        ElseIf Val > NRJ1_val1 Then
            Comparateur.Couleur1 = "green"
            Comparateur.Str_ConsoElec = "+" + Str_Money
            Comparateur.Str_Depense = " +" + Str_Evol
            Comparateur.Str_CO2 = "+" + Comparateur.Str_CO2
        Else
            Comparateur.Couleur1 = "green"
            Comparateur.Str_ConsoElec = Str_Money
            Comparateur.Str_Depense = Str_Evol
        End If

        Comparateur.Show()

    End Sub

    ''' <summary>
    ''' Refills the info label by inserting the new CO2 factor into the localized format string.
    ''' </summary>
    Private Sub Num_CO2_Defaut_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Num_CO2_Defaut.ValueChanged
        L_Conso_Info.Text = System.String.Format(LG_Conso_Info(LG_Sel), Num_CO2_Defaut.Value)
    End Sub

    Private Sub But_Comparateur_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles But_Comparateur.MouseEnter
    End Sub

    Private Sub But_Comparateur_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles But_Comparateur.MouseLeave
    End Sub

    ''' <summary>
    ''' Copies the current network, group and device selection into Form_Statut before showing it
    ''' modally through Form_Mask. When it closes, the tree pictograms and consumption info are
    ''' refreshed, and the device panel only if a device is selected.
    ''' </summary>
    Private Sub But_GZ_Statut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles But_GZ_Statut.Click
        Form_Statut.StatutLive_Res_sel = ResGZ_sel
        Form_Statut.StatutLive_Group_sel = GroupGZ_sel
        Form_Statut.StatutLive_GZ_sel = GZ_sel
        Form_Mask.Set_WinMask(Me, Form_Statut)
        Form_Mask.ShowDialog()

        TV_Reseau_Set_Pictos()
        AFF_Infos_RGZ_Conso()
        If GZ_sel >= 0 Then Aff_Priz_Infos()

    End Sub

    ''' <summary>
    ''' Turns a 48-bit device type code into a localized label and an image index, both returned
    ''' through ByRef. Ima_Index is optional, so callers that only need the label can omit it. Any
    ''' code that matches no case gets index 8 and the "not associated" label.
    ''' </summary>
    Public Sub Get_GZ_Type(ByVal type As System.UInt64, ByRef typegz As String, Optional ByRef Ima_Index As Integer = 0)
        Dim type_gz_inst As System.UInt64

        ' Bits 24 to 47 decide the format: a code whose top 24 bits equal the marker below is read
        ' from its bits 20 to 23, and any other code takes the classic path.
        type_gz_inst = type And &HFFFFFF000000UL    ' protocole recent
        If type_gz_inst = &HDCAD9E000000 Then
            ' The decimal case values equal the hex values noted beside them. The image index and
            ' label number do not follow the category number; for example, category 3 maps to
            ' index 1 and Slave_Type1, and category 7 to Slave_Type10.
            type_gz_inst = type And &HF00000UL         ' categorie
            Select Case type_gz_inst
                Case 10485760 ' &HA00000       ' master categorie 1
                    Ima_Index = 0
                    typegz = LG_GZ_Master_Type1(LG_Sel)
                Case 11534336 ' &HB00000       ' admin categorie 1
                    Ima_Index = 7
                    typegz = LG_GZ_Master_Type3(LG_Sel)
                Case 15728640 ' &HF00000  actionneur / specificites reseau
                    Ima_Index = 6
                    typegz = LG_GZ_Master_Type2(LG_Sel)
                Case 1048576 ' &H100000           slave categorie 1  capt t°  priz
                    Ima_Index = 2
                    typegz = LG_GZ_Slave_Type2(LG_Sel)
                Case 2097152 '  &H200000            slave categorie 2  capt
                    Ima_Index = 3
                    typegz = LG_GZ_Slave_Type3(LG_Sel)
                Case 3145728 '  &H300000            slave categorie 3 relais, / specificites reseau
                    Ima_Index = 1
                    typegz = LG_GZ_Slave_Type1(LG_Sel)
                Case 4194304 '  &H400000            slave categorie 4 ampoules, lampes
                    Ima_Index = 4
                    typegz = LG_GZ_Slave_Type4(LG_Sel)
                Case 5242880 '  &H500000            slave categorie 5 relais 230v
                    Ima_Index = 9
                    typegz = LG_GZ_Slave_Type5(LG_Sel)
                Case 6291456 '  &H600000            slave categorie 6 volet 24v
                    Ima_Index = 10
                    typegz = LG_GZ_Slave_Type6(LG_Sel)
                Case 7340032 '  &H700000            slave categorie 7 relais impulsionnel
                    Ima_Index = 11
                    typegz = LG_GZ_Slave_Type10(LG_Sel)
                Case 9437184 '  &H900000            slave categorie 9 : Wired compteurs
                    Ima_Index = 5
                    typegz = LG_GZ_Slave_Type9(LG_Sel)
                Case Else
                    Ima_Index = 8
                    typegz = LG_GZ_Type_Non_associe(LG_Sel)

            End Select
        Else                            ' protocole classic

            ' The classic mask keeps bits 40 to 47 together with bits 24 to 27. For example,
            ' &H300002000123 masks to &H300002000000 = 52776591687680, giving index 3 and
            ' Slave_Type3. The same label and index pairs as the other branch are reached through
            ' different codes.
            type_gz_inst = type And &HFF000F000000UL
            Select Case type_gz_inst
                Case 35184539860992     ' &H20000A000000   master categorie 1
                    Ima_Index = 0
                    typegz = LG_GZ_Master_Type1(LG_Sel)
                Case 35184556638208     ' &H20000B000000   admin categorie 1
                    Ima_Index = 7
                    typegz = LG_GZ_Master_Type3(LG_Sel)
                Case 35184573415424     ' &H20000C000000   actionneur / specificites reseau
                    Ima_Index = 6
                    typegz = LG_GZ_Master_Type2(LG_Sel)
                Case 52776574910464     ' &H300001000000   slave categorie 1  capt t°  priz
                    Ima_Index = 2
                    typegz = LG_GZ_Slave_Type2(LG_Sel)
                Case 52776591687680     ' &H300002000000   slave categorie 2 compteur elec
                    Ima_Index = 3
                    typegz = LG_GZ_Slave_Type3(LG_Sel)
                Case 52776608464896     ' &H300003000000   slave categorie 3 relais volets
                    Ima_Index = 1
                    typegz = LG_GZ_Slave_Type1(LG_Sel)
                Case 52776625242112     ' &H300004000000   relais ventilo
                    Ima_Index = 4
                    typegz = LG_GZ_Slave_Type4(LG_Sel)
                Case 52776642019328     ' &H300005000000   green d 1 zone
                    Ima_Index = 9
                    typegz = LG_GZ_Slave_Type5(LG_Sel)
                Case 52776709128192     ' &H300009000000   slave categorie 9 : Wired compteurs
                    Ima_Index = 5
                    typegz = LG_GZ_Slave_Type9(LG_Sel)
                Case Else
                    Ima_Index = 8
                    typegz = LG_GZ_Type_Non_associe(LG_Sel)

            End Select
        End If
    End Sub


    Private Sub But_Aff_Prop_Mod_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem4.Click, But_Aff_Prop_Mod.Click
        ' Shows the log dialog modally. The tree pictograms are redrawn only when
        ' Control_GZ_Firmware returns True, while Control_Update runs every time.
        Form_Log_GZ.ShowDialog()
        If Control_GZ_Firmware() = True Then TV_Reseau_Set_Pictos()
        If GZ_sel >= 0 Then Aff_Priz_Infos()
        Control_Update()
    End Sub

    Private Sub But_SearchRelais_Click(ByVal sender As Object, ByVal e As EventArgs) Handles But_SearchRelais.Click
        Form_Mask.Set_WinMask(Me, Form_SearchRelais)
        ' On OK, the first Priz entry of the selected group is flagged for an info upload and the
        ' pictograms are redrawn; the device panel is refreshed whatever the result.
        If Form_Mask.ShowDialog() = Windows.Forms.DialogResult.OK Then
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
            TV_Reseau_Set_Pictos()

        End If
        Aff_Priz_Infos()
    End Sub

    Private Sub ToolStripMenuItem_ExportInfoNetwork_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem_ExportInfoNetwork.Click, But_Exp_Inf_res.Click

        ' Asks for a password first. An empty password result ends the action with nothing
        ' exported.
        Form_Mask.Set_WinMask(Me, Form_CreatePassword)
        If Form_Mask.ShowDialog() = Windows.Forms.DialogResult.OK Then

            If Form_CreatePassword.Password_result = "" Then

            Else
                Dim Export_Info_File As New SaveFileDialog()
                Export_Info_File.RestoreDirectory = True
                Export_Info_File.Title = LG_Title_ExportInfoFile(LG_Sel)
                Export_Info_File.Filter = LG_Filter_ExportInfoFile(LG_Sel)
                ' The save dialog suggests the selected network's name as the file name and
                ' "gpzinw" as the default extension.
                Export_Info_File.FileName = RGZ(ResGZ_sel).Name
                Export_Info_File.DefaultExt = "gpzinw"

                If Export_Info_File.ShowDialog = Windows.Forms.DialogResult.OK Then ' User clicked Save
                    If Export_Info_File.FileName <> "" Then

                        ' Fichiers.ExportInfoFile gets the network index, the chosen path and the
                        ' password.
                        Fichiers.ExportInfoFile(ResGZ_sel, Export_Info_File.FileName, Form_CreatePassword.Password_result)

                    End If
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Shows the consumption actions menu and the options panel, then places the menu at the form's
    ''' screen position shifted by the title bar and border. The loop sets the position and stops
    ''' once Top reads back as the value it was given, with at most 101 tries.
    ''' </summary>
    Private Sub ButtonDlConso(ByVal sender As Object, ByVal e As EventArgs)
        Dim i As Integer

        Menu_Actions_Consos.Visible = True
        Panel_OptionsActionsCalTreeView.Visible = True
        For i = 0 To 100
            Menu_Actions_Consos.Top = Me.Top + TitlebarHeight + 60 + 32
            Menu_Actions_Consos.Left = Me.Left + BorderWidth + 330
            If Menu_Actions_Consos.Top = Me.Top + TitlebarHeight + 60 + 32 Then Exit For
        Next

        Menu_Actions_Consos.Refresh()
    End Sub
    ''' <summary>
    ''' The options panel is shown on hover and hidden on a click on it, on Leave, or through its
    ''' close button.
    ''' </summary>
    Private Sub PanelOptionsActionsCalTreeView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Panel_OptionsActionsCalTreeView.Click
        Panel_OptionsActionsCalTreeView.Visible = False
    End Sub

    ''' <summary>
    ''' Although named for a picture box, this handler runs on a click on the title label and calls
    ''' CheckIfNewInstall.
    ''' </summary>
    Private Sub Pic_Tab9_MouseClick(ByVal sender As Object, ByVal e As EventArgs) Handles L_Title_Name.Click
        CheckIfNewInstall()
    End Sub
    Private Sub PanelOptionsActionsCalTreeView_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles Panel_OptionsActionsCalTreeView.MouseHover
        Panel_OptionsActionsCalTreeView.Visible = True
    End Sub

    Private Sub PanelOptionsActionsCalTreeView_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Panel_OptionsActionsCalTreeView.Leave
        Panel_OptionsActionsCalTreeView.Visible = False
    End Sub

    Private Sub CloseOptions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles But_CloseOptions.Click
        Panel_OptionsActionsCalTreeView.Visible = False
    End Sub


    ''' <summary>
    ''' Starts a left-button drag: it stores the cursor's screen position and the panel's location
    ''' as the baseline, shows the drag handle image and brings the panel above its siblings.
    ''' </summary>
    Private Sub DragBoxComparateur_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            mouseDownBoxComparateur = True
            MouseCurrentPosBoxComparateur = MousePosition
            formPosBoxComparateur = Panel_BoxComparateur.Location
            Pic_HandleBoxComparateur.Image = My.Resources.p_b_drag
            Panel_BoxComparateur.BringToFront()
        End If

    End Sub

    ''' <summary>
    ''' Moves the panel by how far the cursor has moved since the last event. For example, a panel
    ''' at (100,50) with the cursor going from (400,300) to (410,295) moves to (110,45). The
    ''' baseline is then reset, so each move adds only the new delta.
    ''' </summary>
    Private Sub DragBoxComparateur_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        If mouseDownBoxComparateur = True Then
            MouseNewPosBoxComparateur = MousePosition
            formNewPosBoxComparateur.X = MouseNewPosBoxComparateur.X - MouseCurrentPosBoxComparateur.X + formPosBoxComparateur.X
            formNewPosBoxComparateur.Y = MouseNewPosBoxComparateur.Y - MouseCurrentPosBoxComparateur.Y + formPosBoxComparateur.Y
            ' Keeps the panel inside the form: X runs from 0 to Width-15 minus the panel width,
            ' and Y from 0 to Height-129 minus the panel height. With a form 800 wide and a panel
            ' 300 wide, X stops at 485.
            If formNewPosBoxComparateur.X < 0 Then formNewPosBoxComparateur.X = 0
            If formNewPosBoxComparateur.Y < 0 Then formNewPosBoxComparateur.Y = 0
            If formNewPosBoxComparateur.X > Width - 15 - Panel_BoxComparateur.Width Then formNewPosBoxComparateur.X = Width - 15 - Panel_BoxComparateur.Width
            If formNewPosBoxComparateur.Y > Height - 129 - Panel_BoxComparateur.Height Then formNewPosBoxComparateur.Y = Height - 129 - Panel_BoxComparateur.Height
            Panel_BoxComparateur.Location = formNewPosBoxComparateur
            formPosBoxComparateur = formNewPosBoxComparateur
            MouseCurrentPosBoxComparateur = MouseNewPosBoxComparateur
            ' While moving, the handle shows the alternate image; MouseUp puts the normal one
            ' back.
            Pic_HandleBoxComparateur.Image = My.Resources.p_b_drag_g
        End If
    End Sub

    ''' <summary>
    ''' Only a left-button release ends the drag, to match the button checked in MouseDown.
    ''' </summary>
    Private Sub DragBoxComparateur_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            mouseDownBoxComparateur = False
            Pic_HandleBoxComparateur.Image = My.Resources.p_b_drag
        End If
    End Sub

    ''' <summary>
    ''' Same drag logic as the comparator box, using its own fields for the consumption panel.
    ''' </summary>
    Private Sub DragBoxReleveConso_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            mouseDownBoxReleveConso = True
            MouseCurrentPosBoxReleveConso = MousePosition
            formPosBoxReleveConso = Panel_BoxReleveConso.Location
            Pic_HandleBoxReleveConso.Image = My.Resources.p_b_drag
            Panel_BoxReleveConso.BringToFront()
        End If
    End Sub

    Private Sub DragBoxReleveConso_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        If mouseDownBoxReleveConso = True Then
            MouseNewPosBoxReleveConso = MousePosition
            formNewPosBoxReleveConso.X = MouseNewPosBoxReleveConso.X - MouseCurrentPosBoxReleveConso.X + formPosBoxReleveConso.X
            formNewPosBoxReleveConso.Y = MouseNewPosBoxReleveConso.Y - MouseCurrentPosBoxReleveConso.Y + formPosBoxReleveConso.Y
            If formNewPosBoxReleveConso.X < 0 Then formNewPosBoxReleveConso.X = 0
            If formNewPosBoxReleveConso.Y < 0 Then formNewPosBoxReleveConso.Y = 0
            If formNewPosBoxReleveConso.X > Width - 15 - Panel_BoxReleveConso.Width Then formNewPosBoxReleveConso.X = Width - 15 - Panel_BoxReleveConso.Width
            If formNewPosBoxReleveConso.Y > Height - 129 - Panel_BoxReleveConso.Height Then formNewPosBoxReleveConso.Y = Height - 129 - Panel_BoxReleveConso.Height
            Panel_BoxReleveConso.Location = formNewPosBoxReleveConso
            formPosBoxReleveConso = formNewPosBoxReleveConso
            MouseCurrentPosBoxReleveConso = MouseNewPosBoxReleveConso
            Pic_HandleBoxReleveConso.Image = My.Resources.p_b_drag_g
        End If
    End Sub

    Private Sub DragBoxReleveConso_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            mouseDownBoxReleveConso = False
            Pic_HandleBoxReleveConso.Image = My.Resources.p_b_drag
        End If
    End Sub


    ''' <summary>
    ''' Same drag logic again, with separate position fields for the notice panel.
    ''' </summary>
    Private Sub DragBoxDocNotice_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            mouseDownBoxDocNotice = True
            MouseCurrentPosBoxDocNotice = MousePosition
            formPosBoxDocNotice = Panel_BoxDocNotice.Location
            Pic_HandleBoxDocNotice.Image = My.Resources.p_b_drag
            Panel_BoxDocNotice.BringToFront()
        End If
    End Sub

    Private Sub DragBoxDocNotice_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        If mouseDownBoxDocNotice = True Then
            MouseNewPosBoxDocNotice = MousePosition
            formNewPosBoxDocNotice.X = MouseNewPosBoxDocNotice.X - MouseCurrentPosBoxDocNotice.X + formPosBoxDocNotice.X
            formNewPosBoxDocNotice.Y = MouseNewPosBoxDocNotice.Y - MouseCurrentPosBoxDocNotice.Y + formPosBoxDocNotice.Y
            If formNewPosBoxDocNotice.X < 0 Then formNewPosBoxDocNotice.X = 0
            If formNewPosBoxDocNotice.Y < 0 Then formNewPosBoxDocNotice.Y = 0
            If formNewPosBoxDocNotice.X > Width - 15 - Panel_BoxDocNotice.Width Then formNewPosBoxDocNotice.X = Width - 15 - Panel_BoxDocNotice.Width
            If formNewPosBoxDocNotice.Y > Height - 129 - Panel_BoxDocNotice.Height Then formNewPosBoxDocNotice.Y = Height - 129 - Panel_BoxDocNotice.Height
            Panel_BoxDocNotice.Location = formNewPosBoxDocNotice
            formPosBoxDocNotice = formNewPosBoxDocNotice
            MouseCurrentPosBoxDocNotice = MouseNewPosBoxDocNotice
            Pic_HandleBoxDocNotice.Image = My.Resources.p_b_drag_g
        End If
    End Sub

    Private Sub DragBoxDocNotice_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            mouseDownBoxDocNotice = False
            Pic_HandleBoxDocNotice.Image = My.Resources.p_b_drag
        End If
    End Sub


    ''' <summary>
    ''' Same drag logic, with its own fields for the web site panel, including the same clamping
    ''' limits.
    ''' </summary>
    Private Sub DragBoxLSiteWeb_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            mouseDownBoxLSiteWeb = True
            MouseCurrentPosBoxLSiteWeb = MousePosition
            formPosBoxLSiteWeb = Panel_BoxLSiteWeb.Location
            Pic_HandleBoxLSiteWeb.Image = My.Resources.p_b_drag
            Panel_BoxLSiteWeb.BringToFront()
        End If
    End Sub

    Private Sub DragBoxLSiteWeb_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        If mouseDownBoxLSiteWeb = True Then
            MouseNewPosBoxLSiteWeb = MousePosition
            formNewPosBoxLSiteWeb.X = MouseNewPosBoxLSiteWeb.X - MouseCurrentPosBoxLSiteWeb.X + formPosBoxLSiteWeb.X
            formNewPosBoxLSiteWeb.Y = MouseNewPosBoxLSiteWeb.Y - MouseCurrentPosBoxLSiteWeb.Y + formPosBoxLSiteWeb.Y
            If formNewPosBoxLSiteWeb.X < 0 Then formNewPosBoxLSiteWeb.X = 0
            If formNewPosBoxLSiteWeb.Y < 0 Then formNewPosBoxLSiteWeb.Y = 0
            If formNewPosBoxLSiteWeb.X > Width - 15 - Panel_BoxLSiteWeb.Width Then formNewPosBoxLSiteWeb.X = Width - 15 - Panel_BoxLSiteWeb.Width
            If formNewPosBoxLSiteWeb.Y > Height - 129 - Panel_BoxLSiteWeb.Height Then formNewPosBoxLSiteWeb.Y = Height - 129 - Panel_BoxLSiteWeb.Height
            Panel_BoxLSiteWeb.Location = formNewPosBoxLSiteWeb
            formPosBoxLSiteWeb = formNewPosBoxLSiteWeb
            MouseCurrentPosBoxLSiteWeb = MouseNewPosBoxLSiteWeb
            Pic_HandleBoxLSiteWeb.Image = My.Resources.p_b_drag_g
        End If
    End Sub

    Private Sub DragBoxLSiteWeb_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            mouseDownBoxLSiteWeb = False
            Pic_HandleBoxLSiteWeb.Image = My.Resources.p_b_drag
        End If
    End Sub

    ''' <summary>
    ''' Hover styling: the green background and blue text set on enter are undone on leave.
    ''' </summary>
    Private Sub Bversion_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        Pic_Bversion.Image = My.Resources.b_patch_h
        L_Txtversion1.BackColor = Color.FromArgb(169, 212, 45)
        L_Txtversion1.ForeColor = Color.FromArgb(9, 113, 228)
    End Sub

    Private Sub Bversion_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        Pic_Bversion.Image = My.Resources.b_patch_i
        L_Txtversion1.BackColor = Color.FromArgb(9, 113, 228)
        L_Txtversion1.ForeColor = Color.White
    End Sub
    ''' <summary>
    ''' Same hover swap for the version label, going back to its dark blue background with white
    ''' text.
    ''' </summary>
    Private Sub Babout_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles L_Version.MouseEnter
        L_Version.BackColor = Color.FromArgb(169, 212, 45)
        L_Version.ForeColor = Color.FromArgb(61, 69, 102)
    End Sub

    Private Sub Babout_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles L_Version.MouseLeave
        L_Version.BackColor = Color.FromArgb(61, 69, 102)
        L_Version.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Every language branch passes the same address to Process.Start, which opens it with the
    ''' system's default handler.
    ''' </summary>
    Private Sub BDecouvrez_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Panel_Decouvrez.Click, L_TxtDecouvrez.Click
        Select Case LG_Sel
            Case Langues.LG_FR : System.Diagnostics.Process.Start("http://www.vendor-site.example/notice/category/decouvrez/")
            Case Langues.LG_US_Us : System.Diagnostics.Process.Start("http://www.vendor-site.example/notice/category/decouvrez/")
            Case Else : System.Diagnostics.Process.Start("http://www.vendor-site.example/notice/category/decouvrez/")

        End Select
    End Sub

End Class
