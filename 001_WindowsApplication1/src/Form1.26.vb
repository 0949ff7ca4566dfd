Imports Microsoft.Win32
Imports System
Imports System.IO.Directory
Imports System.IO.Path
Imports System.IO.Ports
Imports System.Timers
Imports System.Math
Imports WindowsApplication1.Form1
Imports System.Globalization
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D
Imports System.Net.Mail

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both change-user controls log out with clr True, so the login and password boxes are emptied
    ''' and the login box takes focus, ready for the next user.
    ''' </summary>
    Private Sub Pic_But_Chg_User_MouseClick(sender As Object, e As MouseEventArgs) Handles Pic_But_Chg_User.MouseClick
        UnlogUser(True)
    End Sub

    Private Sub L_But_Chg_User_Click(sender As Object, e As EventArgs) Handles L_But_Chg_User.Click
        UnlogUser(True)
    End Sub

    ''' <summary>
    ''' Checks a login against the stored users and, on success, records the matching index in
    ''' User_Selected, which LogUser then reads. Each stored login and password is decoded with
    ''' Form_Add_User.Decoder_String and compared exactly, so letter case matters, and the first
    ''' user whose login and password both match wins. A mismatch on every user returns False.
    ''' </summary>
    Public Function Control_User(user As String, password As String) As Boolean
        If Nb_Users > 0 Then
            For i = 0 To Nb_Users - 1
                ' The password is checked only after the login matches; a right login with a wrong
                ' password moves on to the next user instead of stopping.
                If user = Form_Add_User.Decoder_String(Users(i).login) Then
                    If password = Form_Add_User.Decoder_String(Users(i).User_Password) Then
                        User_Selected = i
                        Return True
                    End If
                End If
            Next
        Else
            ' With no stored users, the only pair accepted is ADMIN/ADMIN in any letter case.
            ' User_Selected becomes -1, which LogUser turns into the built-in "Admin" account at
            ' level 1.
            If user.ToUpper = "ADMIN" Then
                If password.ToUpper = "ADMIN" Then
                    User_Selected = -1
                    Return True
                End If
            End If
        End If

        ' Reached only when no account matched. The DEMOGZ pair, in any case, switches mode_demo
        ' on while the function still returns False; UnlogUser is where mode_demo is switched off
        ' again.
        If user.ToUpper = "DEMOGZ" Then
            If password.ToUpper = "DEMOGZ" Then
                mode_demo = True
            End If
        End If

        Return False
    End Function

    ''' <summary>
    ''' Does the same as the other change-user controls, and also hides the MAC panel on
    ''' Form_AssocierGZ; UnlogUser already selects tab 0, so the last line selects it a second time.
    ''' </summary>
    Private Sub Pic_But_Change_User_MouseClick(sender As Object, e As MouseEventArgs) Handles Pic_But_Change_User.MouseClick
        Form_AssocierGZ.Panel_MAC.Visible = False
        UnlogUser(True)
        TabControl1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Opens the main screens after a successful Control_User, using User_Selected to choose the
    ''' privilege level and the displayed name. Privilege and User_Loged must be set before
    ''' affectationPrivileges and aff_privilege run, because both read Privilege. With res True the
    ''' view goes back to the first tab; with False the current tab stays.
    ''' </summary>
    Public Sub LogUser(res As Boolean)
        Pic_Tab_Reseau.Visible = True
        TP_Reseau.Enabled = True

        Pic_Tab_Calendrier.Visible = True
        TP_Calendrier.Enabled = True

        Pic_Tab_Conso.Visible = True
        TP_Conso.Enabled = True

        Panel_MenuBot.Visible = True
        Panel_MenuTop.Visible = True
        ' The home panel is hidden and the login boxes are locked while someone is logged in;
        ' UnlogUser reverses both.
        Panel_BigAccueil.Visible = False
        T_Login.Enabled = False
        T_PassWord.Enabled = False

        ' These defaults serve the built-in Admin path (User_Selected = -1): level 1 with the
        ' password-related rights on.
        Dim Change_PassWord As Boolean = True
        Privilege = 1
        If User_Selected >= 0 Then
            ' Mapping of the stored level: 1 keeps full rights, 2 gives level 2, and any other
            ' value, such as 0 or 5, falls to level 3. Only level 1 may change passwords or add
            ' users.
            Select Case Users(User_Selected).Privilege
                Case 1
                    Change_PassWord = True
                    Privilege = 1
                Case 2
                    Change_PassWord = False
                    Privilege = 2
                Case Else
                    Change_PassWord = False
                    Privilege = 3
            End Select
            ' User_Loged holds the decoded login, and the "Gz01DRA" and "Admin" tests below
            ' compare against it; a stored user whose login decodes to exactly "Admin" is
            ' therefore treated like the built-in account.
            User_Loged = Form_Add_User.Decoder_String(Users(User_Selected).login)
        Else
            User_Loged = "Admin"
        End If
        ' Only the exact login "Gz01DRA" shows the site fields on Form_Prefs_GZ_Group and
        ' Check_DRA_Effacement. Any other login hides them again, so switching users never leaves
        ' them showing.
        If User_Loged = "Gz01DRA" Then
            Form_Prefs_GZ_Group.L_DRA_SiteLabel.Visible = True
            Form_Prefs_GZ_Group.L_DRA_SiteNum.Visible = True
            Form_Prefs_GZ_Group.Num_DRA_Site.Visible = True
            Check_DRA_Effacement.Visible = True
        Else
            Form_Prefs_GZ_Group.L_DRA_SiteLabel.Visible = False
            Form_Prefs_GZ_Group.L_DRA_SiteNum.Visible = False
            Form_Prefs_GZ_Group.Num_DRA_Site.Visible = False
            Check_DRA_Effacement.Visible = False
        End If
        ' The Admin login cannot change user or password here even though Change_PassWord is True
        ' for it. Worked case: User_Selected = -1 gives Privilege 1, Add User enabled and Change
        ' Password disabled.
        If User_Loged = "Admin" Then
            L_But_Chg_User.Enabled = False
            Pic_But_Change_User.Enabled = False
            Pic_But_Chg_User.Enabled = False

            L_But_Chg_PassWord.Enabled = False
            Pic_But_Chg_Password.Enabled = False
        Else
            L_But_Chg_User.Enabled = True
            Pic_But_Change_User.Enabled = True
            Pic_But_Chg_User.Enabled = True

            L_But_Chg_PassWord.Enabled = Change_PassWord
            Pic_But_Chg_Password.Enabled = Change_PassWord
        End If
        ' Add User follows the password right for every login, Admin included.
        L_But_Add_User.Enabled = Change_PassWord
        Pic_But_Add_User.Enabled = Change_PassWord

        Pic_But_Chg_User.Image = My.Resources.p_chuser_idle
        ' Idle images are set only when the buttons are enabled; at levels 2 and 3 the password
        ' and add-user pictures keep whatever image they already had.
        If Change_PassWord Then
            Pic_But_Chg_Password.Image = My.Resources.p_pwdch_idle
            Pic_But_Add_User.Image = My.Resources.p_aduser_idle
        End If

        If res Then
            TabControl1.SelectedIndex = 0
        End If

        ' The home OK button is hidden and disabled for as long as this login lasts.
        Pic_Home_But_Ok.Image = My.Resources.b_ok_Hiden
        Pic_Home_But_Ok.Enabled = False

        affectationPrivileges()

        aff_privilege()

        Aff_Nom_et_Date()

        Control_Date_Consommations()

        Controle_Energy_Type()
    End Sub

    ''' <summary>
    ''' Sets the enabled state, and the blue or grisclair colour, of each guarded control from
    ''' Privilege. Level 1 unlocks editing; level 2 allows consumption, export, sync and date
    ''' actions but no editing; level 3 leaves mostly consumption collection. A Privilege outside 1
    ''' to 3 changes nothing, so the controls keep the state left by the previous call. Case 1 sets
    ''' neither But_Collecte_Conso nor the three But_Sync_ buttons, so they keep their earlier
    ''' state.
    ''' </summary>
    Public Sub affectationPrivileges()
        Select Case Privilege
            Case 1

                Pic_Tab_Prefs.Visible = True
                TP_Prefs.Enabled = True
                Panel_GZ_Buttons.Enabled = True
                Panel_IP_Dist.Enabled = True
                T_Res_Name.Enabled = True
                But_Res_Prefs_group.Visible = True
                T_GroupName.Enabled = True
                T_GZ_Name.Enabled = True

                CB_Location.Enabled = True
                But_location_List.Enabled = True
                But_Sel_Calendar.Enabled = True
                Panel_Categories.Enabled = True
                But_GZ_ReadMac.Enabled = True

                CB_GZ_ReportOff1.Enabled = True
                CB_GZ_ReportOff2.Enabled = True

                But_State_Default.Enabled = True
                But_Load_Conso.Enabled = True
                ToolStripMenuItem3.Enabled = True

                But_SetDate.Enabled = True

                AjouterUnRéseauToolStripMenuItem1.Enabled = True
                Actions_Calendar_Add_Group.Enabled = True

                ' What Cases 2 and 3 turn off after an earlier user. The buttons of the two
                ' right-click panels are left to their tag pass, which runs just before this, and
                ' the user page's buttons to LogUser; the others follow what their own code shows.
                But_SaveBtnBtm.Enabled = True
                But_Res_Prefs_group.Enabled = True
                But_SwitchLanOnOff.Enabled = True
                Check_GZ_HS.Enabled = True
                L_Acces_Distant.Enabled = True
                But_Acces_Liste_Cal.Enabled = True
                L_GZ_Info_Mode.Enabled = True
                Check_Alerte_kWh.Enabled = True
                But_GZ_ReadMac.BackColor = bleu
                ' The three mode buttons follow Check_GZ_HS as it stands when this runs: checked
                ' disables them and unchecked enables them.
                But_GZ_Mode.Enabled = Not Check_GZ_HS.Checked
                But_ModeGrfk.Enabled = Not Check_GZ_HS.Checked
                But_AppairIfModuleUnk.Enabled = Not Check_GZ_HS.Checked
                But_Forcer_MA_Temp.Enabled = True
                CB_GZRelais1RF.Enabled = True
                ' Relay 2 can be used only when relay 1's SelectedIndex is not 0. For example,
                ' index 0 disables it, index 2 enables it, and -1 (nothing selected) also enables
                ' it.
                CB_GZRelais2RF.Enabled = CB_GZRelais1RF.SelectedIndex <> 0
                But_SearchRelais.Enabled = True
                But_SearchRelais.BackColor = bleu
                ' Copies MonthCalendar1's current enabled state instead of forcing True.
                But_Ajout_Calendrier.Enabled = MonthCalendar1.Enabled
                But_Ajout_Groupe_Calendrier.Enabled = True
                But_Duplicate_Week_Cal.Enabled = True
                But_Duplicate_Week_Cal.BackColor = bleu
                But_RF_Button1_add.Enabled = True
                But_RF_Button1_add.BackColor = bleu
                But_RF_Temperature_add.Enabled = True
                But_RF_Temperature_add.BackColor = bleu
                CB_RF_Button1.Enabled = True
                CB_RF_Temperature.Enabled = True
                But_Manage_Accessories.Enabled = True
                CB_GZ_Triphase_Config_Phase.Enabled = True
                CB_GZ_Triphase_Config_Coil_Type.Enabled = True
                CB_GZ_Triphase_Config_Cmd_Relay.Enabled = True
                ' Export, import, daily and hourly export and alarm acknowledge need at least one
                ' node in TV_GZ_Conso; with an empty tree they stay disabled even at level 1.
                But_Export_Res_Usb_Collect.Enabled = TV_GZ_Conso.Nodes.Count > 0
                But_Export_Res_Usb_Collect.BackColor = Color.FromArgb(169, 212, 45)
                But_Import_Res_Usb_Collect.Enabled = TV_GZ_Conso.Nodes.Count > 0
                But_Import_Res_Usb_Collect.BackColor = Color.FromArgb(169, 212, 45)
                But_Export_J.Enabled = TV_GZ_Conso.Nodes.Count > 0
                But_Export_J.BackColor = bleu
                But_Export_H.Enabled = TV_GZ_Conso.Nodes.Count > 0
                But_Export_H.BackColor = bleu
                But_Acquit_Alarm.Enabled = TV_GZ_Conso.Nodes.Count > 0
                But_Acquit_Alarm.BackColor = bleu
                Pic_Status_GZ_Update.Visible = True

            ' Level 2 locks configuration and editing and greys each locked button with grisclair.
            ' Consumption load and collection, the exports, alarm acknowledge, forced start, the
            ' mode buttons, date setting and the three sync buttons stay usable and turn blue.
            Case 2

                Pic_Tab_Prefs.Visible = False
                TP_Prefs.Enabled = False
                Panel_GZ_Buttons.Enabled = False
                But_SaveBtnBtm.Enabled = False

                Panel_IP_Dist.Enabled = False
                T_Res_Name.Enabled = False
                But_Res_Prefs_group.Enabled = False

                T_GroupName.Enabled = False
                But_Renommer.Enabled = False
                But_Renommer.BackColor = grisclair
                But_SwitchLanOnOff.Enabled = False
                But_Sup_Reseau.BackColor = grisclair
                But_Sup_Reseau.Enabled = False
                But_Sup_Groupe.BackColor = grisclair
                But_Sup_Groupe.Enabled = False
                But_Sup_Module.BackColor = grisclair
                But_Sup_Module.Enabled = False
                But_Sup_Localisation.BackColor = grisclair
                But_Sup_Localisation.Enabled = False
                But_AssocierCalTVRes.BackColor = grisclair
                But_AssocierCalTVRes.Enabled = False
                But_Aff_Prop_Mod.BackColor = grisclair
                But_Aff_Prop_Mod.Enabled = False
                But_Exp_Inf_res.BackColor = grisclair
                But_Exp_Inf_res.Enabled = False
                Check_GZ_HS.Enabled = False
                L_Acces_Distant.Enabled = False
                But_Res_Prefs_group_menu.Enabled = False
                But_Res_Prefs_group_menu.BackColor = grisclair
                But_Acces_Liste_Cal.Enabled = False
                But_AppairIfModuleUnk.Enabled = False
                L_GZ_Info_Mode.Enabled = False
                Check_Alerte_kWh.Enabled = False
                But_GZ_ReadMac.Enabled = False
                But_GZ_ReadMac.BackColor = grisclair
                ' But_GZ_Mode is switched off here and switched on again further down in this
                ' case, so at level 2 it ends up enabled.
                But_GZ_Mode.Enabled = False
                AjouterUnRéseauToolStripMenuItem1.Enabled = False

                CB_GZRelais1RF.Enabled = False
                CB_GZRelais2RF.Enabled = False
                But_SearchRelais.BackColor = grisclair
                But_SearchRelais.Enabled = False

                But_Actions_Group_Calendar_Del.BackColor = grisclair
                But_Actions_Group_Calendar_Del.Enabled = False
                But_Actions_Calendar_Dupliquer.BackColor = grisclair
                But_Actions_Calendar_Dupliquer.Enabled = False
                But_Actions_Renommer.BackColor = grisclair
                But_Actions_Renommer.Enabled = False
                But_Actions_Calendar_Del.BackColor = grisclair
                But_Actions_Calendar_Del.Enabled = False
                But_Actions_Param_Avance.BackColor = grisclair
                But_Actions_Param_Avance.Enabled = False
                But_Actions_Calendar_Export.BackColor = grisclair
                But_Actions_Calendar_Export.Enabled = False
                But_Actions_Calendar_Import.BackColor = grisclair
                But_Actions_Calendar_Import.Enabled = False
                But_Actions_Calendar_New_Group.BackColor = grisclair
                But_Actions_Calendar_New_Group.Enabled = False
                But_Actions_Calendar_New_Cal.BackColor = grisclair
                But_Actions_Calendar_New_Cal.Enabled = False

                But_Ajout_Calendrier.Enabled = False
                But_Ajout_Groupe_Calendrier.Enabled = False
                But_Duplicate_Week_Cal.Enabled = False
                But_Duplicate_Week_Cal.BackColor = grisclair

                Actions_Calendar_Add_Group.Enabled = False

                L_But_Add_User.Enabled = False
                Pic_But_Add_User.Enabled = False
                Pic_But_Chg_Password.Enabled = False
                L_But_Chg_PassWord.Enabled = False

                T_GZ_Name.Enabled = False
                CB_Location.Enabled = False
                But_location_List.Enabled = False

                But_Sel_Calendar.Enabled = False
                Panel_Categories.Enabled = False

                CB_GZ_ReportOff1.Enabled = False
                CB_GZ_ReportOff2.Enabled = False
                But_RF_Button1_add.Enabled = False
                But_RF_Button1_add.BackColor = grisclair
                But_RF_Temperature_add.Enabled = False
                But_RF_Temperature_add.BackColor = grisclair
                CB_RF_Button1.Enabled = False
                CB_RF_Temperature.Enabled = False

                But_Manage_Accessories.Enabled = False

                But_Export_Res_Usb_Collect.Enabled = False
                But_Export_Res_Usb_Collect.BackColor = grisclair
                But_Import_Res_Usb_Collect.Enabled = False
                But_Import_Res_Usb_Collect.BackColor = grisclair

                But_State_Default.Enabled = False
                CB_GZ_Triphase_Config_Phase.Enabled = False
                CB_GZ_Triphase_Config_Coil_Type.Enabled = False
                CB_GZ_Triphase_Config_Cmd_Relay.Enabled = False
                ' From here on level 2 grants actions instead of locking them, and the
                ' consumption-tree count that level 1 checks does not apply: exports and alarm
                ' acknowledge are on even with an empty tree.
                But_Load_Conso.Enabled = True
                But_Collecte_Conso.Enabled = True
                But_Collecte_Conso.BackColor = bleu
                But_Export_J.Enabled = True
                But_Export_J.BackColor = bleu
                But_Export_H.Enabled = True
                But_Export_H.BackColor = bleu
                But_Acquit_Alarm.Enabled = True
                But_Acquit_Alarm.BackColor = bleu
                But_Forcer_MA_Temp.Enabled = True
                But_GZ_Mode.Enabled = True
                But_ModeGrfk.Enabled = True
                ToolStripMenuItem3.Enabled = True

                But_SetDate.Enabled = True

                But_Sync_Res.Enabled = True
                But_Sync_Res.BackColor = bleu
                But_Sync_USB.Enabled = True
                But_Sync_USB.BackColor = bleu
                But_Sync_Clef_USB.Enabled = True
                But_Sync_Clef_USB.BackColor = bleu

                Pic_Status_GZ_Update.Visible = True

            ' Level 3 keeps every lock of level 2, and also turns off the exports, alarm
            ' acknowledge, consumption load, forced start, the mode buttons, the tools menu item,
            ' date setting and sync, and hides the update status icon. Consumption collection is
            ' the only action it keeps enabled.
            Case 3
                Pic_Tab_Prefs.Visible = False
                TP_Prefs.Enabled = False
                Pic_Status_GZ_Update.Visible = False

                Panel_GZ_Buttons.Enabled = False
                But_SaveBtnBtm.Enabled = False

                Panel_IP_Dist.Enabled = False
                T_Res_Name.Enabled = False
                But_Res_Prefs_group.Enabled = False

                T_GroupName.Enabled = False
                But_Renommer.Enabled = False
                But_Renommer.BackColor = grisclair
                But_SwitchLanOnOff.Enabled = False
                But_Sup_Reseau.BackColor = grisclair
                But_Sup_Reseau.Enabled = False
                But_Sup_Groupe.BackColor = grisclair
                But_Sup_Groupe.Enabled = False
                But_Sup_Module.BackColor = grisclair
                But_Sup_Module.Enabled = False
                But_Sup_Localisation.BackColor = grisclair
                But_Sup_Localisation.Enabled = False
                But_AssocierCalTVRes.BackColor = grisclair
                But_AssocierCalTVRes.Enabled = False
                But_Aff_Prop_Mod.BackColor = grisclair
                But_Aff_Prop_Mod.Enabled = False
                But_Exp_Inf_res.BackColor = grisclair
                But_Exp_Inf_res.Enabled = False
                Check_GZ_HS.Enabled = False
                L_Acces_Distant.Enabled = False
                But_Res_Prefs_group_menu.Enabled = False
                But_Res_Prefs_group_menu.BackColor = grisclair
                But_Acces_Liste_Cal.Enabled = False
                But_AppairIfModuleUnk.Enabled = False
                L_GZ_Info_Mode.Enabled = False
                Check_Alerte_kWh.Enabled = False
                But_GZ_ReadMac.Enabled = False
                But_GZ_ReadMac.BackColor = grisclair
                But_GZ_Mode.Enabled = False
                AjouterUnRéseauToolStripMenuItem1.Enabled = False

                CB_GZRelais1RF.Enabled = False
                CB_GZRelais2RF.Enabled = False
                But_SearchRelais.BackColor = grisclair
                But_SearchRelais.Enabled = False

                But_Actions_Group_Calendar_Del.BackColor = grisclair
                But_Actions_Group_Calendar_Del.Enabled = False
                But_Actions_Calendar_Dupliquer.BackColor = grisclair
                But_Actions_Calendar_Dupliquer.Enabled = False
                But_Actions_Renommer.BackColor = grisclair
                But_Actions_Renommer.Enabled = False
                But_Actions_Calendar_Del.BackColor = grisclair
                But_Actions_Calendar_Del.Enabled = False
                But_Actions_Param_Avance.BackColor = grisclair
                But_Actions_Param_Avance.Enabled = False
                But_Actions_Calendar_Export.BackColor = grisclair
                But_Actions_Calendar_Export.Enabled = False
                But_Actions_Calendar_Import.BackColor = grisclair
                But_Actions_Calendar_Import.Enabled = False
                But_Actions_Calendar_New_Group.BackColor = grisclair
                But_Actions_Calendar_New_Group.Enabled = False
                But_Actions_Calendar_New_Cal.BackColor = grisclair
                But_Actions_Calendar_New_Cal.Enabled = False

                But_Ajout_Calendrier.Enabled = False
                But_Ajout_Groupe_Calendrier.Enabled = False
                But_Duplicate_Week_Cal.Enabled = False
                But_Duplicate_Week_Cal.BackColor = grisclair

                Actions_Calendar_Add_Group.Enabled = False

                L_But_Add_User.Enabled = False
                Pic_But_Add_User.Enabled = False
                Pic_But_Chg_Password.Enabled = False
                L_But_Chg_PassWord.Enabled = False

                T_GZ_Name.Enabled = False
                CB_Location.Enabled = False
                But_location_List.Enabled = False

                But_Sel_Calendar.Enabled = False
                Panel_Categories.Enabled = False

                CB_GZ_ReportOff1.Enabled = False
                CB_GZ_ReportOff2.Enabled = False
                But_RF_Button1_add.Enabled = False
                But_RF_Button1_add.BackColor = grisclair
                But_RF_Temperature_add.Enabled = False
                But_RF_Temperature_add.BackColor = grisclair
                CB_RF_Button1.Enabled = False
                CB_RF_Temperature.Enabled = False

                But_Manage_Accessories.Enabled = False

                But_Collecte_Conso.Enabled = True
                But_Collecte_Conso.BackColor = bleu
                But_Export_Res_Usb_Collect.Enabled = False
                But_Export_Res_Usb_Collect.BackColor = grisclair
                But_Import_Res_Usb_Collect.Enabled = False
                But_Import_Res_Usb_Collect.BackColor = grisclair
                But_Export_J.Enabled = False
                But_Export_J.BackColor = grisclair
                But_Export_H.Enabled = False
                But_Export_H.BackColor = grisclair
                But_Acquit_Alarm.Enabled = False
                But_Acquit_Alarm.BackColor = grisclair

                But_State_Default.Enabled = False
                But_Load_Conso.Enabled = False
                But_Forcer_MA_Temp.Enabled = False
                But_ModeGrfk.Enabled = False
                ToolStripMenuItem3.Enabled = False

                But_SetDate.Enabled = False

                But_Sync_Res.BackColor = grisclair
                But_Sync_Res.Enabled = False
                But_Sync_USB.BackColor = grisclair
                But_Sync_USB.Enabled = False
                But_Sync_Clef_USB.BackColor = grisclair
                But_Sync_Clef_USB.Enabled = False

                CB_GZ_Triphase_Config_Phase.Enabled = False
                CB_GZ_Triphase_Config_Coil_Type.Enabled = False
                CB_GZ_Triphase_Config_Cmd_Relay.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Returns the form to the login screen: hides the four tabs and both menus, disables the
    ''' user-page buttons, and clears User_Loged and mode_demo. Privilege goes back to 1, so
    ''' aff_privilege shows the level-1 label until the next LogUser sets it again. With clr True
    ''' the login boxes are emptied and the login box takes focus; with False the typed text stays.
    ''' </summary>
    Public Sub UnlogUser(clr As Boolean)
        Pic_Tab_Reseau.Visible = False
        TP_Reseau.Enabled = False
        Pic_Tab_Calendrier.Visible = False
        TP_Calendrier.Enabled = False
        Pic_Tab_Conso.Visible = False
        TP_Conso.Enabled = False
        Pic_Tab_Prefs.Visible = False
        TP_Prefs.Enabled = False
        Panel_MenuBot.Visible = False
        Panel_MenuTop.Visible = False
        Panel_BigAccueil.Visible = True
        L_But_Add_User.Enabled = False
        Pic_But_Chg_Password.Enabled = False
        L_But_Chg_PassWord.Enabled = False
        Pic_But_Add_User.Enabled = False
        L_But_Chg_User.Enabled = False
        Pic_But_Change_User.Enabled = False
        T_Login.Enabled = True
        T_PassWord.Enabled = True
        Privilege = 1

        TabControl1.SelectedIndex = 0
        ' The title panel, the top-bar pictures and Pic_But_Change_User are hidden here and are
        ' not shown again by LogUser.
        Panel_Title.Visible = False
        Pic_Up_Bar_Left.Visible = False
        Pic_Up_Bar_Right.Visible = False
        Pic_But_Change_User.Visible = False

        If clr Then
            T_Login.Text = ""
            T_PassWord.Text = ""
            T_Login.Focus()
        End If
        User_Loged = ""
        aff_privilege()

        Panel_alerte_date_conso.Visible = False

        ' Clearing mode_demo on every logout means the demo flag set by Control_User lasts only
        ' until the next logout.
        mode_demo = False

    End Sub

    ''' <summary>
    ''' Shows the label and tooltip for the current level in the selected language, with LG_Sel
    ''' indexing the language tables. Any level outside 1 to 3 blanks both. LogUser and UnlogUser
    ''' call it after they change Privilege.
    ''' </summary>
    Public Sub aff_privilege()
        Select Case Privilege
            Case 1
                L_Mode_User.Text = LG_Mode_User_Admin(LG_Sel)
                ToolTip1.SetToolTip(L_Mode_User, Lg_ib_Admin(LG_Sel))
            Case 2
                L_Mode_User.Text = LG_Mode_User_User1(LG_Sel)
                ToolTip1.SetToolTip(L_Mode_User, Lg_ib_User1(LG_Sel))
            Case 3
                L_Mode_User.Text = LG_Mode_User_User2(LG_Sel)
                ToolTip1.SetToolTip(L_Mode_User, Lg_ib_User2(LG_Sel))
            Case Else
                L_Mode_User.Text = ""
                ToolTip1.SetToolTip(L_Mode_User, "")
        End Select
    End Sub

    Private Sub Pic_But_Loose_Password_MouseClick(sender As Object, e As MouseEventArgs)
        MotDePasse_Oublié()

    End Sub

    Private Sub L_But_Loose_PassWord_MouseClick(sender As Object, e As MouseEventArgs) Handles L_But_Loose_PassWord.MouseClick
        MotDePasse_Oublié()
    End Sub

    ''' <summary>
    ''' Mails a new password to the user whose decoded login exactly matches the login box. It beeps
    ''' and stops when the login box is empty or no users exist, and shows the not-found message
    ''' when no login matches. The first matching user ends the search, whether the mail is sent or
    ''' not.
    ''' </summary>
    Public Sub MotDePasse_Oublié()
        If T_Login.Text = "" Then
            Beep()
            Exit Sub
        End If
        If Nb_Users <= 0 Then
            Beep()
            Exit Sub
        End If
        For i = 0 To Nb_Users - 1
            If Form_Add_User.Decoder_String(Users(i).login) = T_Login.Text Then
                Dim user, pass, mail, mailpass, smtp As String
                ' A stored field equal to "#" counts as not set. The test runs on the encoded
                ' value before decoding, and any one of the four missing mail settings stops with
                ' the same message.
                If Users(i).Mail_address = "#" Then
                    MsgBox(LG_MailnotDefined(LG_Sel), vbInformation)
                    Exit Sub
                End If
                If Users(i).Mail_PassWord = "#" Then
                    MsgBox(LG_MailnotDefined(LG_Sel), vbInformation)
                    Exit Sub
                End If
                If Users(i).Mail_smtp = "#" Then
                    MsgBox(LG_MailnotDefined(LG_Sel), vbInformation)
                    Exit Sub
                End If
                If Users(i).Mail_UserName = "#" Then
                    MsgBox(LG_MailnotDefined(LG_Sel), vbInformation)
                    Exit Sub
                End If
                user = Form_Add_User.Decoder_String(Users(i).login)
                Dim user_name = Form_Add_User.Decoder_String(Users(i).Mail_UserName)
                smtp = Form_Add_User.Decoder_String(Users(i).Mail_smtp)
                mail = Form_Add_User.Decoder_String(Users(i).Mail_address)
                mailpass = Form_Add_User.Decoder_String(Users(i).Mail_PassWord)
                ' The stored password is never sent: a new random one is mailed, and replaces it
                ' once the mail has left.
                Dim Octets(5) As Byte
                ' Six random bytes always encode to exactly eight Base64 characters with no
                ' padding (48 bits make eight 6-bit groups), and the result may contain '+' or
                ' '/'.
                Security.Cryptography.RandomNumberGenerator.Create().GetBytes(Octets)
                pass = Convert.ToBase64String(Octets)
                ' The label changes to the sending text and is repainted at once, because
                ' Envoyer_Mail runs on this thread and the form cannot repaint until it returns.
                L_But_Loose_PassWord.Text = LG_Send_Mail(LG_Sel)
                L_But_Loose_PassWord.Invalidate()
                L_But_Loose_PassWord.Refresh()
                ' The user's decoded address is passed in both address positions, and the message
                ' template gets the login twice and then the new password as its three format
                ' arguments.
                Dim gf = SendMail.Envoyer_Mail(smtp, user_name, mailpass, mail, mail, LG_MailObject1(LG_Sel), String.Format(LG_MailMessage1(LG_Sel), user, user, pass), "")
                If gf = True Then ' Mail send OK
                    ' Only after a successful send is the new password encoded, stored and saved;
                    ' on failure the old password stays valid.
                    Users(i).User_Password = Form_Add_User.Coder_String(pass)
                    Save_Users()
                    MsgBox(LG_SendMailOk(LG_Sel), vbInformation)
                Else
                    MsgBox(LG_SendMailErr(LG_Sel), vbInformation)
                End If
                ' The label text is restored on both outcomes before leaving.
                L_But_Loose_PassWord.Text = Lg_LoosePassword(LG_Sel)
                Exit Sub
            End If
        Next
        MsgBox(LG_Login_not_found(LG_Sel), vbInformation)
    End Sub

    ''' <summary>
    ''' Opens the help page in the default browser: language 0 gets the French page and every other
    ''' language index gets the English one.
    ''' </summary>
    Private Sub Pic_Aide_Click(sender As Object, e As EventArgs) Handles Pic_Aide.Click

        Select Case LG_Sel
            Case 0
                System.Diagnostics.Process.Start("http://solvilix.com/FR/mygreenpriz.php#notice")
            Case 1
                System.Diagnostics.Process.Start("http://solvilix.com/UK/mygreenpriz.php#usermanual")
            Case Else
                System.Diagnostics.Process.Start("http://solvilix.com/UK/mygreenpriz.php#usermanual")
        End Select
    End Sub

    ''' <summary>
    ''' When any of these buttons gains focus, focus is passed straight to the network tree, so keys
    ''' act on TV_Reseau instead of on the button.
    ''' </summary>
    Private Sub But_Add_GZ_Group_GotFocus(sender As Object, e As EventArgs) Handles But_Add_Reseau.GotFocus, But_Add_GZ_Group.GotFocus, But_Add_Priz.GotFocus, But_TVRes_Plus.GotFocus, But_TVRes_Moins.GotFocus
        TV_Reseau.Select()
    End Sub

    Private Sub But_Reseau_Params_Plus_GotFocus(sender As Object, e As EventArgs) Handles But_Reseau_Params_Plus.GotFocus
        Panel_GZ_Reseau_Properties.Select()
    End Sub

    Private Sub But_Group_Params_Plus_GotFocus(sender As Object, e As EventArgs) Handles But_Group_Params_Plus.GotFocus, But_Res_Prefs_group.GotFocus
        Panel_GZ_Group_Properties.Select()
    End Sub

    ''' <summary>
    ''' Focus reaching the date, forced-start or calendar-view button goes to the module properties
    ''' panel.
    ''' </summary>
    Private Sub But_SetDate_GotFocus(sender As Object, e As EventArgs) Handles But_SetDate.GotFocus, But_Forcer_MA_Temp.GotFocus, But_ViewCal.GotFocus
        Panel_GZ_Properties.Select()
    End Sub

    Private Sub But_Actions_Calendar_GotFocus(sender As Object, e As EventArgs) Handles But_Actions_Calendar.GotFocus
        TV_Calendriers.Select()
    End Sub

    ''' <summary>
    ''' The week navigation and actions buttons hand their focus to the calendar panel in the same
    ''' way.
    ''' </summary>
    Private Sub But_Week_Next_GotFocus(sender As Object, e As EventArgs) Handles But_Actions_Week.GotFocus, But_Week_Prev.GotFocus, But_Week_Next.GotFocus
        Panel_Calendar.Select()
    End Sub

    ''' <summary>
    ''' The consumption action and tree plus/minus buttons give focus back to TV_GZ_Conso.
    ''' </summary>
    Private Sub But_Actions_Conso_GotFocus(sender As Object, e As EventArgs) Handles But_Actions_Conso.GotFocus, But_TVConso_Moins.GotFocus, But_TVConso_Plus.GotFocus
        TV_GZ_Conso.Select()
    End Sub

    Private Sub But_TVCategorie_Plus_GotFocus(sender As Object, e As EventArgs)
        TV_Categories.Select()
    End Sub

    Private Sub Check_Conso_Categories_GotFocus(sender As Object, e As EventArgs) Handles Check_Conso_Categories.GotFocus
        TV_Categories.Select()
    End Sub

    ''' <summary>
    ''' The load and live consumption buttons pass focus to the consumption picture panel.
    ''' </summary>
    Private Sub But_Load_Conso_GotFocus(sender As Object, e As EventArgs) Handles But_Load_Conso.GotFocus, But_Conso_live.GotFocus
        Panel_Pic_Conso.Select()
    End Sub

    Private Sub But_RefreshThemes_GotFocus(sender As Object, e As EventArgs) Handles But_RefreshThemes.GotFocus
        CB_Themes.Select()
    End Sub

    ''' <summary>
    ''' Replaces a typed '.' with the current culture's currency decimal separator, so a decimal
    ''' point typed with '.' works under cultures that use a comma; under French settings, typing
    ''' 0.15 enters 0,15. CChar keeps only the first character if the separator is longer.
    ''' </summary>
    Private Sub Num_Tarif_KWh_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Num_Tarif_KWh.KeyPress
        If e.KeyChar = "." Then
            Dim Cul As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture
            Dim p As String = Cul.NumberFormat.CurrencyDecimalSeparator
            e.KeyChar = CChar(p)
        End If
    End Sub

    ''' <summary>
    ''' When the calendar expiry warning value changes, this flags the first module of each
    ''' qualifying group in every network for a config and info upload. A group qualifies only with
    ''' more than one module and Param_Smartphone_EN set; a group with exactly one module is
    ''' skipped. This method only sets the flags and sends nothing itself.
    ''' </summary>
    Private Sub Num_CalExpirAvert_ValueChanged(sender As Object, e As EventArgs) Handles Num_CalExpirAvert.ValueChanged
        If RGZ_Count > 0 Then
            For NGZ = 0 To RGZ_Count - 1
                If RGZ(NGZ).Groups_Count > 0 Then
                    For NG = 0 To RGZ(NGZ).Groups_Count - 1
                        If RGZ(NGZ).Groups(NG).Priz_Count > 1 Then
                            If RGZ(NGZ).Groups(NG).Param_Smartphone_EN Then
                                RGZ(NGZ).Groups(NG).Priz(0).Require_Upload_Cfg = True
                                RGZ(NGZ).Groups(NG).Priz(0).Require_Upload_InfoGZ = True
                            End If
                        End If
                    Next
                End If
            Next
        End If
    End Sub
End Class
