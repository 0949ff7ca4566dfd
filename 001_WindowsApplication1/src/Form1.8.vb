' Applies the interface language chosen by LG_Sel to the main form: every caption, tooltip, menu
' item and combo box entry is read from a per-language string table at index LG_Sel, and the
' language-dependent pictures are reloaded from the relative Pics folder. Each call rebuilds
' everything from the current LG_Sel, so calling Set_Langue again after LG_Sel changes refreshes
' the whole form. Load_Tab_Bitmap swaps one slot of the shared PicTab bitmap arrays and disposes
' the image it replaces; Set_Langue points the tab picture boxes at those slots only after all of
' them are loaded. Shared state such as U_res, RGZ_Params_Tension_Ind and Prefs_AutoDownload is
' read back into rebuilt lists, and the custom voltage is written into U_res.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub Set_Langue()

        ToolTip1.SetToolTip(But_Login_i_info, LG_FirstLog(LG_Sel))

        L_Login.Text = Lg_Login(LG_Sel)
        L_PassWord.Text = Lg_Password(LG_Sel)
        L_But_Add_User.Text = Lg_AddUser(LG_Sel)
        L_But_Chg_User.Text = Lg_Chg_User(LG_Sel)
        L_But_Chg_PassWord.Text = Lg_Chg_PassWord(LG_Sel)
        L_But_Loose_PassWord.Text = Lg_LoosePassword(LG_Sel)

        But_Puissance_Instant.Text = LG_But_Conso_live(LG_Sel)
        L_Version.Text = LG_About(LG_Sel)

        ' The login error label is emptied on every language change, so any message shown before
        ' the switch disappears.
        L_Err_log.Text = ""
        aff_privilege()

        ' Only the flag whose index equals LG_Sel gets its "_a" resource and the other four get
        ' "_i"; for example LG_Sel = 2 gives de_a with fr_i, uk_i, es_i and it_i. Any LG_Sel
        ' outside 0 to 4 matches no case and leaves all five flag images as they were.
        Select Case LG_Sel
            Case 0
                Pic_But_FR.Image = My.Resources.fr_a
                Pic_But_UK.Image = My.Resources.uk_i
                Pic_But_DE.Image = My.Resources.de_i
                Pic_But_ES.Image = My.Resources.es_i
                Pic_But_IT.Image = My.Resources.it_i
            Case 1
                Pic_But_FR.Image = My.Resources.fr_i
                Pic_But_UK.Image = My.Resources.uk_a
                Pic_But_DE.Image = My.Resources.de_i
                Pic_But_ES.Image = My.Resources.es_i
                Pic_But_IT.Image = My.Resources.it_i
            Case 2
                Pic_But_FR.Image = My.Resources.fr_i
                Pic_But_UK.Image = My.Resources.uk_i
                Pic_But_DE.Image = My.Resources.de_a
                Pic_But_ES.Image = My.Resources.es_i
                Pic_But_IT.Image = My.Resources.it_i
            Case 3
                Pic_But_FR.Image = My.Resources.fr_i
                Pic_But_UK.Image = My.Resources.uk_i
                Pic_But_DE.Image = My.Resources.de_i
                Pic_But_ES.Image = My.Resources.es_a
                Pic_But_IT.Image = My.Resources.it_i
            Case 4
                Pic_But_FR.Image = My.Resources.fr_i
                Pic_But_UK.Image = My.Resources.uk_i
                Pic_But_DE.Image = My.Resources.de_i
                Pic_But_ES.Image = My.Resources.es_i
                Pic_But_IT.Image = My.Resources.it_a
        End Select

        L_TxtPanelTabParamGlobaux.Text = LG_TxtPanelTabParamGlobaux(LG_Sel)
        L_TxtPanelTabPersonnalisation.Text = LG_TxtPanelTabPersonnalisation(LG_Sel)
        L_TxtPanelTabParamConso.Text = LG_TxtPanelTabParamConso(LG_Sel)

        L_ModuleON.Text = LG_ModuleONHowtoCal(LG_Sel)
        L_ModuleOFF.Text = LG_ModuleOFFHowtoCal(LG_Sel)
        But_OkHowToCal.Text = LG_OKHowToCal(LG_Sel)
        Check_BoxRememberNotShowHowToCalendarEdit.Text = LG_CocheRememberHowToCal(LG_Sel)

        L_ComparateurAcc.Text = LG_CompAcc(LG_Sel)
        L_NoticeAcc.Text = LG_NotiAcc(LG_Sel)
        L_SiteAcc.Text = LG_qckstart(LG_Sel)


        L_TabInformations.Text = LG_About_Tabinfo(LG_Sel)
        L_TabParam.Text = LG_About_Tabparam(LG_Sel)
        L_TabAppairage.Text = LG_About_Tabapp(LG_Sel)
        But_OkHowToCal.Text = LG_Valid(LG_Sel)

        L_Res_Name.Text = LG_Res_Name(LG_Sel)
        L_IP_Addr_Dist.Text = LG_IP_Address_Dist(LG_Sel)

        L_GroupName.Text = LG_Group_Name(LG_Sel)
        L_IP_Addr.Text = LG_IP_Address(LG_Sel)
        L_Port.Text = LG_Port(LG_Sel)
        L_RFChannel.Text = LG_RFChannel(LG_Sel)

        L_GZ_Type.Text = LG_GZ_Type(LG_Sel)
        L_GZ_Name.Text = LG_GZ_Name(LG_Sel)
        L_GZ_Localisation.Text = LG_GZ_Localisation(LG_Sel)
        L_GZ_MAC.Text = LG_GZ_MAC(LG_Sel)
        L_GZ_Mode.Text = LG_GZ_Mode(LG_Sel)
        L_GZ_Calendar.Text = LG_GZ_Calendar(LG_Sel)

        ' The literal 1 or 2 is passed as the first format argument of the translated pattern, so
        ' one pattern string per language serves both report-off labels.
        L_GZ_Cat1.Text = String.Format(LG_GZ_Categories(LG_Sel), 1)
        L_GZ_RepOff1.Text = String.Format(LG_GZ_ReportOff(LG_Sel), 1)
        L_GZ_RepOff2.Text = String.Format(LG_GZ_ReportOff(LG_Sel), 2)

        Check_Alerte_kWh.Text = LG_GZ_CheckAlertekWh(LG_Sel)

        L_GZ_DefaultState.Text = LG_GZ_DefaultSt(LG_Sel)
        Check_GZ_HS.Text = LG_GZ_OutOfOrder(LG_Sel)
        L_GZRelaisRF.Text = LG_GZRelaisRF(LG_Sel)

        But_GZ_ReadMac.Text = LG_PairingModule(LG_Sel)

        But_SearchRelais.Text = LG_But_SearchAuto(LG_Sel)

        NouvelleCatégorieToolStripMenuItem.Text = LG_Add_Categorie(LG_Sel)
        SupprimerCetteCatégorieToolStripMenuItem.Text = LG_Del_Categorie(LG_Sel)

        L_TxtDecouvrez.Text = LG_LabelTxtDecouvrez(LG_Sel)
        L_TxtInstallez.Text = LG_LabelTxtInstallez(LG_Sel)
        L_TxtAchetez.Text = LG_LabelTxtAchetez(LG_Sel)
        L_TxtVersion.Text = LG_LabelTxtVersionning(LG_Sel)
        L_TxtDepannez.Text = LG_LabelTxtDepannez(LG_Sel)
        L_TxtUtilisez.Text = LG_LabelTxtUtilisez(LG_Sel)

        ' This tooltip gets the raw LG_Conso_Info text, while L_Conso_Info further down gets the
        ' same string formatted with the CO2 value.
        ToolTip1.SetToolTip(Pic_Infosdlauto, LG_AutoDwlInfo(LG_Sel))
        ToolTip1.SetToolTip(Pic_InfosValeurConv, LG_Conso_Info(LG_Sel))
        ToolTip1.SetToolTip(But_itheme, LG_Theme_howto(LG_Sel))
        ToolTip1.SetToolTip(Pic_Newsmonitoring, LG_NewNotifs(LG_Sel))

        ' ##### tooltip menus ###########
        ToolTip1.SetToolTip(Pic_Tab_Accueil, LG_TabBord(LG_Sel))
        ToolTip1.SetToolTip(Pic_Tab_Prefs, LG_ParamGlob(LG_Sel))
        ToolTip1.SetToolTip(Pic_Tab_Aide, LG_BAOTT(LG_Sel))
        ToolTip1.SetToolTip(Pic_Tab_Reseau, LG_ReseauxTT(LG_Sel))
        ' The configuration status picture reuses the network tab tooltip text, and the
        ' consumption status picture below reuses the consumption tab text.
        ToolTip1.SetToolTip(Pic_Status_GZ_Config, LG_ReseauxTT(LG_Sel))
        ToolTip1.SetToolTip(Pic_Tab_Calendrier, LG_CalendarsTT(LG_Sel))
        ' This status picture is registered on ToolTip2, not ToolTip1, so it follows that
        ' component's display settings.
        ToolTip2.SetToolTip(Pic_Status_GZ_Calendar, LG_CalendarsTT(LG_Sel))
        ToolTip1.SetToolTip(Pic_Tab_Conso, LG_ConsosTT(LG_Sel))
        ToolTip1.SetToolTip(Pic_Status_GZ_Conso, LG_ConsosTT(LG_Sel))

        ToolTip1.SetToolTip(But_MGZPlus, LG_MGZPTT(LG_Sel))
        ToolTip1.SetToolTip(But_SaveBtnBtm, LG_SaveTT(LG_Sel))

        ToolTip1.SetToolTip(Pic_Silhouette, LG_ModUsers(LG_Sel))
        ToolTip1.SetToolTip(L_Title_Name, LG_ModUsers(LG_Sel))

        ToolTip1.SetToolTip(But_Export_Res_Usb_Collect, LG_ExpDonnesReseauPrRecupConsoTT(LG_Sel))
        ToolTip1.SetToolTip(But_Import_Res_Usb_Collect, LG_ImpDonnesReseauPrRecupConso(LG_Sel))

        ' The language names are fixed strings, not table lookups, so each flag shows its own
        ' language name whatever LG_Sel is.
        ToolTip1.SetToolTip(Pic_But_FR, "Français")
        ToolTip1.SetToolTip(Pic_But_UK, "English")
        ToolTip1.SetToolTip(Pic_But_DE, "Deutsch")
        ToolTip1.SetToolTip(Pic_But_ES, "Español")
        ToolTip1.SetToolTip(Pic_But_IT, "Italiano")

        But_Res_Prefs_group_menu.Text = LG_PrefGrp(LG_Sel)
        L_Acces_Distant.Text = LG_ModeLAN(LG_Sel)


        ToolTip1.SetToolTip(But_Info_Categorie, LG_ExplCats(LG_Sel))
        ToolTip1.SetToolTip(But_location_List, LG_AjtLocList(LG_Sel))
        ToolTip1.SetToolTip(But_Acces_Liste_Cal, LG_ResMenuLinkCal(LG_Sel))
        ToolTip1.SetToolTip(But_ViewCal, LG_ViewCal(LG_Sel))

        ToolTip1.SetToolTip(But_Add_Cat1, LG_AddCat1TT(LG_Sel))
        ToolTip1.SetToolTip(But_Add_Cat2, LG_AddCat2TT(LG_Sel))
        ToolTip1.SetToolTip(But_Add_Cat3, LG_AddCat3TT(LG_Sel))

        L_PJTab.Text = LG_ModeRelai(LG_Sel)
        But_AppairIfModuleUnk.Text = LG_About_Tabapp(LG_Sel)

        But_GZ_Statut.Text = LG_proprieteCSV_Statut(LG_Sel)
        But_GZ_Mode.Text = LG_proprieteCSV_Mode(LG_Sel)

        ToolTip1.SetToolTip(But_AppairIfModuleUnk, LG_AprObl(LG_Sel))
        ToolTip1.SetToolTip(But_GZ_Statut, LG_StatutTT(LG_Sel))
        ToolTip1.SetToolTip(But_GZ_Mode, LG_ModeDftTT(LG_Sel))
        ToolTip1.SetToolTip(But_ModeGrfk, LG_ModeDftTT(LG_Sel))
        L_Commentaire_Genere_Seuil_Alerte.Text = LG_DescSeuilAlert(LG_Sel)
        L_ATNCONS.Text = LG_Nocons(LG_Sel)
        ToolTip1.SetToolTip(But_Ajout_Groupe_Calendrier, LG_NGrpCalTT(LG_Sel))
        ToolTip1.SetToolTip(But_Ajout_Calendrier, LG_NCalTT(LG_Sel))
        ' The quick-start, bug report and suggestion links get the same translated string as
        ' caption and as tooltip.
        L_demarrage_rapide.Text = LG_NotiAcc(LG_Sel)
        L_rapporter_un_bug.Text = LG_Reporting(LG_Sel)
        L_suggerer_une_amelioration.Text = LG_Suggering(LG_Sel)
        ToolTip1.SetToolTip(L_demarrage_rapide, LG_NotiAcc(LG_Sel))
        ToolTip1.SetToolTip(L_rapporter_un_bug, LG_Reporting(LG_Sel))
        ToolTip1.SetToolTip(L_suggerer_une_amelioration, LG_Suggering(LG_Sel))

        Check_BoxMGZRCInstall.Text = LG_GotMgZRC(LG_Sel)

        L_AutoDnl_Jour.Text = LG_Day(LG_Sel)
        L_AutoDnl_Heure.Text = LG_Hour(LG_Sel)

        But_Week_Prev.Text = LG_PrevWeek(LG_Sel)
        But_Week_Next.Text = LG_NextWeek(LG_Sel)

        But_Chg_Folder_Files.Text = LG_Parcourir(LG_Sel)
        But_Create_Theme.Text = LG_Parcourir(LG_Sel)

        But_Sup_Reseau.Text = LG_ResMenuSuprRes(LG_Sel)
        But_Sup_Groupe.Text = LG_ResMenuSuprGrp(LG_Sel)
        But_Sup_Module.Text = LG_ResMenuSuprMod(LG_Sel)
        But_Renommer.Text = LG_ResMenuRename(LG_Sel)
        But_AssocierCalTVRes.Text = LG_ResMenuLinkCal(LG_Sel)
        But_Sync_Res.Text = LG_ResMenuSyncLAN(LG_Sel)
        But_Sync_USB.Text = LG_ResMenuSyncUSB(LG_Sel)
        But_Sync_Clef_USB.Text = LG_ResMenuSyncUSBK(LG_Sel)
        But_Aff_Prop_Mod.Text = LG_ResMenuStatusRes(LG_Sel)
        But_Sup_Localisation.Text = LG_Supr_Loc(LG_Sel)
        But_Exp_Inf_res.Text = LG_ResMenuExpRes(LG_Sel)

        L_TxtalerteConso.Text = LG_TxtalerteConso(LG_Sel)
        Check_DRA_Effacement.Text = LG_Check_DRA_Effacement(LG_Sel)

        But_Actions_Calendar_New_Group.Text = LG_CalMenuAddGrp(LG_Sel)
        But_Actions_Group_Calendar_Del.Text = LG_CalMenuSuprGrp(LG_Sel)
        But_Actions_Calendar_New_Cal.Text = LG_CalMenuNewCal(LG_Sel)
        But_Actions_Calendar_Dupliquer.Text = LG_CalMenuDupCal(LG_Sel)
        But_Actions_Renommer.Text = LG_CalMenuRenCal(LG_Sel)
        But_Actions_Calendar_Del.Text = LG_CalMenuSuprCal(LG_Sel)
        But_Actions_Param_Avance.Text = LG_CalMenuParamAv(LG_Sel)
        But_Actions_Calendar_Export.Text = LG_CalMenuExp(LG_Sel)
        But_Actions_Calendar_Import.Text = LG_CalMenuImp(LG_Sel)


        But_Actual_Week.Text = LG_WeekNow(LG_Sel)

        But_Start_Cal.Text = LG_debcal(LG_Sel)
        But_End_Cal.Text = LG_fincal(LG_Sel)
        But_Last_Action_Cal.Text = LG_deractcal(LG_Sel)
        But_Duplicate_Week_Cal.Text = LG_dupsemaine(LG_Sel)
        But_Collecte_Conso.Text = LG_recupconso(LG_Sel)
        But_Export_J.Text = LG_csv1j(LG_Sel)
        But_Export_H.Text = LG_csv1h(LG_Sel)
        But_Acquit_Alarm.Text = LG_acquitteralerte(LG_Sel)

        L_Titre_Base_Documentaire.Text = LG_BAO(LG_Sel)

        L_Conso_Totale_soit.Text = LG_Soit(LG_Sel)  'Total conso en euros
        L_Conso_Moyenne_soit.Text = LG_Soit(LG_Sel) 'Moyenne conso en €/h

        L_TensionVolt.Text = LG_TensVolt(LG_Sel)   'affichage volt sous relais

        L_ATNSYNC.Text = LG_Res_Updated(LG_Sel)

        But_OpenPDFCal.Text = LG_qckstarttxt(LG_Sel)
        But_OpenPDFRéseau.Text = LG_qckstarttxt(LG_Sel)

        L_GZRelais1RF.Text = LG_Relais1RF(LG_Sel)
        L_GZRelais2RF.Text = LG_Relais2RF(LG_Sel)

        L_Titre_Comparateur.Text = LG_Comparateur(LG_Sel)

        Control_Update()

        '------------ menu contextuel ----------------
        ToolStripMenuItem_ExportInfoNetwork.Text = LG_GZ_ExportInfoNetwork(LG_Sel)


        AjouterToolStripMenuItem.Text = LG_Ajouter(LG_Sel)
        SupprimerToolStripMenuItem.Text = LG_Supprimer(LG_Sel)

        AjouterUnRéseauToolStripMenuItem1.Text = LG_GZ_AjouterUnRéseau(LG_Sel)
        SupprimerLeRéseauToolStripMenuItem1.Text = LG_GZ_SupprimerLeRéseau(LG_Sel)
        AjouterUnGroupeToolStripMenuItem1.Text = LG_GZ_AjouterUnGroupeDeGreenPriz(LG_Sel)
        SupprimerLeGroupeToolStripMenuItem1.Text = LG_GZ_SupprimerLeGroupe(LG_Sel)
        AjouterUneSelviVikEsclaveToolStripMenu.Text = LG_GZ_AjouterUneGreenPrizEsclave(LG_Sel)
        SupprimerLaSelviVikToolStripMenuItem1.Text = LG_GZ_SupprimerLaGreenPriz(LG_Sel)

        SynchroniserToolStripMenuItem.Text = LG_Synchroniser(LG_Sel)
        AssocierUnCalendrierToolStripMenuItem.Text = LG_GZ_AssocierUnCalendrier(LG_Sel)
        SynchroKEYToolStripMenuItem.Text = LG_GZ_SynchroniserLesGreenPrizUSBKey(LG_Sel)

        ToutDévelopperToolStripMenuItem.Text = LG_But_TVRes_Plus(LG_Sel)
        ToutRéduireToolStripMenuItem.Text = LG_But_TVRes_Moins(LG_Sel)

        ' ########### Réseaux
        If CB_GZ_Cat1.Items.Count = 0 Then
            CB_GZ_Cat1.Items.Add(Lg_Aucune(LG_Sel))
        Else
            CB_GZ_Cat1.Items(0) = Lg_Aucune(LG_Sel)
        End If
        If CB_GZ_Cat2.Items.Count = 0 Then
            CB_GZ_Cat2.Items.Add(Lg_Aucune(LG_Sel))
        Else
            CB_GZ_Cat2.Items(0) = Lg_Aucune(LG_Sel)
        End If
        If CB_GZ_Cat3.Items.Count = 0 Then
            CB_GZ_Cat3.Items.Add(Lg_Aucune(LG_Sel))
        Else
            CB_GZ_Cat3.Items(0) = Lg_Aucune(LG_Sel)
        End If
        ' ######## Calendar
        But_Sel_Calendar.Text = Lg_Aucun(LG_Sel)

        ' These indexed assignments need the report-off lists to already hold at least two entries
        ' and the three-phase list at least four; an assignment to an index that does not exist
        ' throws and nothing here catches it.
        CB_GZ_ReportOff1.Items(0) = LG_CB_Report1(LG_Sel)
        CB_GZ_ReportOff1.Items(1) = LG_CB_ReportPerso(LG_Sel)
        CB_GZ_ReportOff2.Items(0) = LG_CB_Report2(LG_Sel)
        CB_GZ_ReportOff2.Items(1) = LG_CB_ReportPerso(LG_Sel)

        CB_GZ_Triphase_Config_Phase.Items(0) = LG_Triphase_Phase_Mode(LG_Sel, 0)
        CB_GZ_Triphase_Config_Phase.Items(1) = LG_Triphase_Phase_Mode(LG_Sel, 1)
        CB_GZ_Triphase_Config_Phase.Items(2) = LG_Triphase_Phase_Mode(LG_Sel, 2)
        CB_GZ_Triphase_Config_Phase.Items(3) = LG_Triphase_Phase_Mode(LG_Sel, 3)


        ' images
        Dim STT As String = ""
        ' B selects the image state: 0 is "_idle_", 1 "_hover_" and 2 "_activ_", and each value
        ' fills the matching slot of every PicTab array. For example B = 1 loads the network tab
        ' from "Pics\res_hover_" & LG_LG(LG_Sel) & ".png", while the home, prefs and notice tabs
        ' use the fixed "uni" suffix and are the same in every language.
        For B = 0 To 2
            If B = 0 Then STT = "_idle_"
            If B = 1 Then STT = "_hover_"
            If B = 2 Then STT = "_activ_"
            ' Each load has its own empty Catch, so a missing or unreadable file skips only that
            ' one slot and the loop carries on. Because Load_Tab_Bitmap assigns the slot only
            ' after Image.FromFile succeeds, a failed slot keeps its previous image.
            Try
                Load_Tab_Bitmap(PicTab1_Bitmap(B), "Pics\acc" & STT & "uni.png")
            Catch ex As Exception
            End Try
            Try
                Load_Tab_Bitmap(PicTab2_Bitmap(B), "Pics\res" & STT & LG_LG(LG_Sel) & ".png")
            Catch ex As Exception
            End Try
            Try
                Load_Tab_Bitmap(PicTab3_Bitmap(B), "Pics\cal" & STT & LG_LG(LG_Sel) & ".png")
            Catch ex As Exception
            End Try
            Try
                Load_Tab_Bitmap(PicTab4_Bitmap(B), "Pics\cons" & STT & LG_LG(LG_Sel) & ".png")
            Catch ex As Exception
            End Try
            Try
                Load_Tab_Bitmap(PicTab7_Bitmap(B), "Pics\pref" & STT & "uni.png")
            Catch ex As Exception
            End Try
            Try
                Load_Tab_Bitmap(PicTab8_Bitmap(B), "Pics\notice" & STT & "uni.png")
            Catch ex As Exception
            End Try
        Next

        ' thème
        Aff_Theme()

        Try
            ' The picture goes to the About form's Pic_About, so that form follows the language
            ' even while it is not open.
            Form_About.Pic_About.Image = Image.FromFile("Pics\About_" & LG_LG(LG_Sel) & ".png")
        Catch ex As Exception
        End Try

        Try
            Panel_HowToCalendarEdit.BackgroundImage = Image.FromFile("Pics\FD_cal_empty_" & LG_LG(LG_Sel) & ".png")
        Catch ex As Exception
        End Try

        Try
            Panel_TVRESVide.BackgroundImage = Image.FromFile("Pics\FD_reseau_empty_" & LG_LG(LG_Sel) & ".png")
        Catch ex As Exception
        End Try

        Try
            Panel_Pub_gamme.BackgroundImage = Image.FromFile("Pics\pub_gamme_" & LG_LG(LG_Sel) & ".png")
        Catch ex As Exception
        End Try

        Try
            Panel_Pub_garanties.BackgroundImage = Image.FromFile("Pics\pub_garanties_" & LG_LG(LG_Sel) & ".png")
        Catch ex As Exception
        End Try

        ' These four images share one Try, so if any file fails to load the images after it in
        ' this block are not replaced either.
        Try
            Pic_Doc_App_Master_Pic.BackgroundImage = Image.FromFile("Pics\art_appair_" & LG_LG(LG_Sel) & ".png")
            Panel_Doc_App_Esc_Pnl.BackgroundImage = Image.FromFile("Pics\art_appairE_" & LG_LG(LG_Sel) & ".png")
            Pic_Art_Relais.BackgroundImage = Image.FromFile("Pics\art_relais.png")
            Pic_Info_dispo_Accessoires.BackgroundImage = Image.FromFile("Pics\Info_dispo_accessoire_" & LG_LG(LG_Sel) & ".jpg")
        Catch ex As Exception
        End Try
        ' linked menu button click
        Pic_Tab_Accueil.Image = PicTab1_Bitmap(2)
        Pic_Tab_Reseau.Image = PicTab2_Bitmap(0)
        Pic_Tab_Calendrier.Image = PicTab3_Bitmap(0)
        Pic_Tab_Conso.Image = PicTab4_Bitmap(0)
        Pic_Tab_Prefs.Image = PicTab7_Bitmap(0)
        Pic_Tab_Aide.Image = PicTab8_Bitmap(0)


        ToolTip1.SetToolTip(But_Add_Reseau, LG_GZ_AjouterUnRéseau(LG_Sel))
        ToolTip1.SetToolTip(But_Add_GZ_Group, LG_GZ_AjouterUnGroupeDeGreenPriz(LG_Sel))
        ToolTip1.SetToolTip(But_Add_Priz, LG_GZ_AjouterUneGreenPrizEsclave(LG_Sel))
        ToolTip1.SetToolTip(But_SetDate, LG_But_SetDate(LG_Sel))
        ToolTip1.SetToolTip(But_Forcer_MA_Temp, LG_But_ForcerMA(LG_Sel))
        ToolTip1.SetToolTip(But_TVRes_Plus, LG_But_TVRes_Plus(LG_Sel))
        ToolTip1.SetToolTip(But_TVRes_Moins, LG_But_TVRes_Moins(LG_Sel))
        ToolTip1.SetToolTip(But_TVConso_Plus, LG_But_TVRes_Plus(LG_Sel))
        ToolTip1.SetToolTip(But_TVConso_Moins, LG_But_TVRes_Moins(LG_Sel))

        ToolTip1.SetToolTip(But_TVRes_Up, LG_But_TVRes_Up(LG_Sel))
        ToolTip1.SetToolTip(But_TVRes_Down, LG_But_TVRes_Down(LG_Sel))

        ToolTip1.SetToolTip(But_Load_Conso, LG_But_Load_Conso(LG_Sel))
        ToolTip1.SetToolTip(But_Conso_live, LG_But_Conso_live(LG_Sel))

        ToolTip1.SetToolTip(Pic_But_Change_User, Lg_ib_Deconecter(LG_Sel))
        ToolTip1.SetToolTip(But_Res_Prefs_group, LG_GZ_Group_Prefs_Title(LG_Sel))
        ToolTip1.SetToolTip(But_RefreshThemes, LG_ib_RefreshTheme(LG_Sel))
        ToolTip1.SetToolTip(But_Create_Theme, LG_Prefs_ButNewthemes(LG_Sel))

        ToolTip1.SetToolTip(Pic_Art_Relais, LG_Info_Relai(LG_Sel))

        ' Image.FromFile resolves "Pics\..." against the process's current directory, not the
        ' executable's folder, and keeps the file open for as long as the image lives.
        Try
            Pic_Aide.Image = Image.FromFile("Pics\notice_" & LG_LG(LG_Sel) & ".jpg")
        Catch ex As Exception
        End Try

        ' ######## Calendar
        L_Cal_Date_Debut.Text = Lg_Cal_Date_Debut(LG_Sel)
        L_Cal_Date_last_Event.Text = LG_Cal_Date_last_Event(LG_Sel)
        L_Cal_Date_End_Max.Text = LG_Cal_Date_End_Max(LG_Sel)
        L_Cal_Date_modif.Text = Lg_Cal_Date_modif(LG_Sel)
        L_Choix.Text = LG_Choix(LG_Sel)
        L_Calendar_Info_Edit_Left_But.Text = Lg_Cal_Info_Edit(LG_Sel)
        But_Actions_Week.Text = LG_Actions(LG_Sel)

        ' mise à jour des noms des jours, selon langue
        L_Cal_J1.Text = LG_DayOfWeek(LG_Sel, 1)
        L_Cal_J2.Text = LG_DayOfWeek(LG_Sel, 2)
        L_Cal_J3.Text = LG_DayOfWeek(LG_Sel, 3)
        L_Cal_J4.Text = LG_DayOfWeek(LG_Sel, 4)
        L_Cal_J5.Text = LG_DayOfWeek(LG_Sel, 5)
        L_Cal_J6.Text = LG_DayOfWeek(LG_Sel, 6)
        L_Cal_J7.Text = LG_DayOfWeek(LG_Sel, 0)

        Actions_Calendar_Add_Group.Text = LG_Title_NewCalendarGroup(LG_Sel)
        Actions_Calendar_Del_Group.Text = LG_Req_Del_Calendar_Group_Title(LG_Sel)
        Actions_Calendar_Add.Text = LG_Title_NewCalendar(LG_Sel)
        Actions_Calendar_Copy.Text = LG_Title_DupliquerCalendar(LG_Sel)
        Actions_Calendar_Del1.Text = LG_Req_Del_Calendar_Title(LG_Sel)
        Actions_Calendar_Rename.Text = LG_Title_RenameCalendar(LG_Sel)
        Actions_Cal_ParamètresAvancés.Text = LG_Cal_Prefs_Title(LG_Sel)
        Actions_Cal_Export.Text = LG_Export(LG_Sel)
        Actions_Cal_Import.Text = LG_Import(LG_Sel)
        Actions_Cal_Edit_Week_Start.Text = LG_Actions_Cal_Edit_Week_Start(LG_Sel)
        Actions_Cal_Edit_Week_Run.Text = LG_Actions_Cal_Edit_Week_Run(LG_Sel)
        Actions_Cal_Edit_End_Action.Text = LG_Actions_Cal_Edit_End_Action(LG_Sel)
        Actions_Cal_Edit_End.Text = LG_Actions_Cal_Edit_End(LG_Sel)
        Actions_Cal_Edit_Duplicate.Text = LG_Actions_Cal_Edit_Duplicate(LG_Sel)

        But_Actions_Conso.Text = LG_Actions(LG_Sel)

        Check_Conso_Categories.Text = LG_Conso_Categories(LG_Sel)

        L_T_Total.Text = LG_Total(LG_Sel)
        L_T_Moy.Text = LG_Moyenne(LG_Sel)

        L_Date_Du.Text = LG_Date_Du(LG_Sel)
        L_Date_au.Text = LG_Date_Au(LG_Sel)
        L_Comp_Date_Du.Text = LG_Date_Du(LG_Sel)
        L_Comp_Date_au.Text = LG_Date_Au(LG_Sel)

        L_ChoixConso.Text = LG_ChoixConso(LG_Sel)
        L_Conso.Text = LG_Conso_Info1(LG_Sel)
        L_Comp_Conso.Text = LG_Conso_Info2(LG_Sel)

        ' mise a jour de la traduction des categories
        If TV_Categories.Nodes.Count <> 0 Then
            TV_Categories.Nodes(Categories_count).Text = LG_GZ_ssCategorie(LG_Sel)
            TV_Categories.Nodes(Categories_count).NodeFont = New Font(TV_Categories.Nodes(Categories_count).NodeFont.FontFamily, TV_Categories.Nodes(Categories_count).NodeFont.Size, FontStyle.Italic)
        End If

        But_Comparateur.Text = LG_Comparer(LG_Sel)
        But_Comparateur.ForeColor = Color.White


        ' The list gets one numeric entry per element of U_res except the last, followed by the
        ' translated custom label. So the item count equals U_res.Length and the custom entry sits
        ' at index U_res.Length - 1; with 9 elements, items 0 to 7 are voltages and item 8 is the
        ' custom entry.
        CB_TensionReseau.Items.Clear()
        For i = 0 To U_res.Length - 2
            CB_TensionReseau.Items.Add(U_res(i).ToString)
        Next
        CB_TensionReseau.Items.Add(LG_Custom_Volt(LG_Sel))

        ' Setting an index outside the list throws; the Catch then resets the stored index to 7
        ' and selects item 7.
        Try
            CB_TensionReseau.SelectedIndex = RGZ_Params_Tension_Ind
        Catch ex As Exception
            RGZ_Params_Tension_Ind = 7
            CB_TensionReseau.SelectedIndex = 7
        End Try


        ' Only the custom entry shows the numeric field. Its value is copied into the last U_res
        ' slot, which the list loop above never shows as a number, so any code reading U_res at
        ' the selected index gets the custom voltage.
        If CB_TensionReseau.SelectedIndex = U_res.Length - 1 Then   'si tension perso sélectionnée
            Num_U_Res.Visible = True
            Panel_Tension_Perso.Visible = True
            U_res(CB_TensionReseau.SelectedIndex) = Num_U_Res.Value  'la tension perso est la valeur du numericupdowm 
        Else
            Num_U_Res.Visible = False
            Panel_Tension_Perso.Visible = False
        End If

        L_Prefs_Cal.Text = LG_Prefs_Cal(LG_Sel)
        L_Prefs_Cal1.Text = LG_Prefs_Cal1(LG_Sel)
        L_Prefs_Cal2.Text = LG_Prefs_Cal2(LG_Sel)
        L_Prefs_CO2.Text = LG_Prefs_Rejet_CO2(LG_Sel)
        L_Prefs_Themes.Text = LG_Prefs_themes(LG_Sel)
        L_Prefs_ReqFile.Text = LG_Prefs_ReqFile(LG_Sel)
        L_Prefs_DateHeure.Text = LG_Prefs_DateHeure(LG_Sel)

        CB_Heure_été.Text = LG_Heure_été(LG_Sel)
        ' The label is placed from the check box's width as it stands after the caption change
        ' above, so a longer translation pushes the label further right.
        L_Heure_été.Left = CB_Heure_été.Left + CB_Heure_été.Width

        L_Prefs_LangueActuelle.Text = LG_LangueActuelle(LG_Sel)
        L_Prefs_Theme.Text = LG_ThemeActuel(LG_Sel)
        L_Prefs_Conv.Text = LG_Val_Conv(LG_Sel)
        L_Heure_été.Text = LG_Heure_Ete_Hiver(LG_Sel)
        L_Prefs_Res_Elec.Text = LG_Prefs_Res_Elec(LG_Sel)
        L_Prefs_U_Elec.Text = LG_Prefs_U_Elec(LG_Sel)
        L_Prefs_U_Price.Text = LG_Prefs_U_Price(LG_Sel)
        L_Prefs_Langue.Text = LG_Langue(LG_Sel)
        ' The current CO2 value is inserted into the translated pattern, so this label must be
        ' rebuilt when Num_CO2_Defaut changes if it is to stay current.
        L_Conso_Info.Text = String.Format(LG_Conso_Info(LG_Sel), Num_CO2_Defaut.Value)

        L_Prefs_AutoDownload.Text = LG_AutoDwlTitle(LG_Sel)
        L_AutoDnl_Period.Text = LG_AutoDwlPeriod(LG_Sel)

        L_AutoDnl_Info.Text = LG_AutoDwlInfo(LG_Sel)

        ' Clearing the list drops its selection, so after the seven entries are refilled the
        ' selection is restored from Prefs_AutoDownload, which must be 0 to 6 or the assignment
        ' throws.
        CB_AutoDnl_Period.Items.Clear()
        For i = 0 To 6
            CB_AutoDnl_Period.Items.Add(LG_AutoDwlPeriodList(LG_Sel, i))
        Next

        CB_AutoDnl_Period.SelectedIndex = Prefs_AutoDownload

        ' The list entry at position i shows day (i + 1) with 7 wrapped to 0. For example i = 0
        ' shows day 1 and i = 6 shows day 0, matching the column order of the calendar week row
        ' above.
        CB_AutoDnl_JourSemaine.Items.Clear()
        For i = 0 To 6
            Dim day As Integer = i + 1
            If day = 7 Then day = 0
            CB_AutoDnl_JourSemaine.Items.Add(LG_DayOfWeek(LG_Sel, day))
        Next
        ' Called only after both auto-download lists are rebuilt, so the refill happens before
        ' anything the call sets in them.
        Aff_Param_AutoDnl() 'initialisaiton dans tab "prefs"

        ToolStripMenuItem3.Text = LG_Actions_Conso_USBKey(LG_Sel)
        PréparerUneCléEnVueDuneRécupérationToolStripMenuItem.Text = LG_Actions_Conso_USBKey1(LG_Sel)
        RécupérerLesConsomationÀPartirDuneCléUSBToolStripMenuItem.Text = LG_Actions_Conso_USBKey2(LG_Sel)
        Actions_Conso_ExpCSV.Text = LG_Actions_Conso1(LG_Sel)
        Actions_Conso_ExpCSV1.Text = LG_Actions_Conso1_1(LG_Sel)
        Actions_Conso_ExpCSV2.Text = LG_Actions_Conso1_2(LG_Sel)
        EnvoyerParMailToolStripMenuItem.Text = LG_Actions_Conso2(LG_Sel)
        AcquitterLesAlertesDeConsommationToolStripMenuItem.Text = LG_Actions_Conso3(LG_Sel)

        ' accessoires
        L_Titre_BP_RF.Text = LG_Accessory_RF_Button(LG_Sel)
        L_Titre_CT_RF.Text = LG_Accessory_RF_Temperature(LG_Sel)

        L_TabAccessory.Text = LG_Accessories(LG_Sel)
        But_Manage_Accessories.Text = LG_AccessoryList(LG_Sel)

        ' The two temperature lists are refilled with three entries and left with no selection
        ' here.
        CB_Accessory_Temp_High_Config.Items.Clear()
        CB_Accessory_Temp_Low_Config.Items.Clear()
        For i = 0 To 2
            CB_Accessory_Temp_High_Config.Items.Add(LG_Accessory_RF_Configs(LG_Sel, i))
            CB_Accessory_Temp_Low_Config.Items.Add(LG_Accessory_RF_Configs(LG_Sel, i))
        Next

        L_Accessory_Button_Config.Text = LG_Accessory_Button_Config(LG_Sel)
        ' The button configuration list is rebuilt with four entries and always reset to the
        ' first, so any earlier choice shown there is discarded.
        CB_Accessory_Button_Config.Items.Clear()
        For i = 0 To 3
            CB_Accessory_Button_Config.Items.Add(LG_Accessory_Button_Configs(LG_Sel, i))
        Next
        CB_Accessory_Button_Config.SelectedIndex = 0

        L_Accessory_Temp_High_Config.Text = LG_Accessory_Temp_High_Config(LG_Sel)
        L_Accessory_Temp_Low_Config.Text = LG_Accessory_Temp_Low_Config(LG_Sel)
        CheckIfNewInstall()


        ' Visual Basic treats Nothing as equal to "", so the name and date refresh runs only when
        ' a user name is actually held.
        If User_Loged <> "" Then Aff_Nom_et_Date() 'remettre à jour puisque parfois l'heure/date a été changé et la langue aussi
    End Sub

    ''' <summary>
    ''' Slot is passed ByRef, so the caller's array element itself is replaced. The new image is
    ''' loaded before anything changes, so if Image.FromFile throws, the slot and its old image stay
    ''' untouched and the exception reaches the caller's Try.
    ''' </summary>
    Private Sub Load_Tab_Bitmap(ByRef Slot As Image, ByVal Path As String)
        Dim Old As Image = Slot
        Slot = Image.FromFile(Path)
        ' The replaced image is disposed only after the slot holds the new one; the first load
        ' finds Nothing in the slot and disposes nothing.
        If Old IsNot Nothing Then Old.Dispose()
    End Sub

End Class
