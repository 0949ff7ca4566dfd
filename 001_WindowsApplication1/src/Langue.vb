' Holds one shared store of interface text. It consists of a selector Integer, a constant and a
' long set of String arrays, one per label, message, title or tooltip, plus a few two-dimensional
' tables. Because the container is a Module, every member is implicitly Shared and can be named
' without qualification anywhere in the project, so all forms read and write the same single copy.
' No array is sized or filled by these declarations: each holds Nothing until code allocates it
' with ReDim or assigns an array to it, and only then can its elements be read. The Partial
' keyword lets the module's members be declared across more than one source file.
Partial Module Langue
    ''' <summary>
    ''' Starts at 0, the default for an Integer field, and as a Public field with no property around
    ''' it, any value can be assigned without a range check.
    ''' </summary>
    Public LG_Sel As Integer

    ''' <summary>
    ''' A Const is fixed at compile time and can size arrays. VB upper bounds are inclusive, so
    ''' ReDim x(Max_langue) would create six slots, indices 0 to 5, while ReDim x(Max_langue - 1)
    ''' would create five.
    ''' </summary>
    Public Const Max_langue As Integer = 5
    ''' <summary>
    ''' Like every array field here, it is Nothing until allocated, so reading LG_LG(0) before that
    ''' raises a NullReferenceException rather than returning an empty string.
    ''' </summary>
    Public LG_LG() As String

    ''' <summary>
    ''' The (,) suffix declares a rank-2 array with no bounds yet. A later ReDim sets both bounds,
    ''' but ReDim Preserve may change only the last dimension, so resizing the first dimension
    ''' discards the existing contents.
    ''' </summary>
    Public LG_Months(,) As String
    Public LG_DayOfWeek(,) As String
    Public LG_ShortDayOfWeek(,) As String
    ''' <summary>
    ''' With a single trailing As String, each name followed by () becomes its own String array; the
    ''' names share a statement but not storage or size. VB identifiers are case-insensitive, so
    ''' Lg_Yes and LG_Yes are the same name, and a new entry that differs from an existing one only
    ''' by letter case is rejected as a duplicate declaration.
    ''' </summary>
    Public LG_Add(), LG_Cancel(), LG_Ok(), LG_Del(), LG_Attention(), LG_Choix(), LG_Marche(), Lg_Aucune(), Lg_Aucun(), Lg_Yes(), Lg_No() As String
    ''' <summary>
    ''' Identifiers may contain accented letters such as é. Callers must use the same character,
    ''' since LG_Preferences without the accent would be a different, undeclared name.
    ''' </summary>
    Public LG_AppLocked(), LG_WhatDoYouWant(), LG_Préférences(), LG_Params(), LG_Arret() As String
    Public LG_Actions() As String
    ''' <summary>
    ''' Once an array is allocated, its elements are Nothing until assigned. The = operator on
    ''' strings treats Nothing as equal to "", but calling a member such as .Length on a Nothing
    ''' element throws.
    ''' </summary>
    Public LG_But_SetDate(), LG_But_ForcerMA(), LG_But_TVRes_Plus(), LG_But_TVRes_Moins(), LG_But_TVRes_Up(), LG_But_TVRes_Down() As String
    ''' <summary>
    ''' The list continues onto the next line without an underscore, relying on implicit line
    ''' continuation after a comma. Breaking the line at a point where VB does not allow implicit
    ''' continuation would need an explicit _.
    ''' </summary>
    Public LG_n_Err_Synch(), LG_Req_Synch(), LG_Res_Updated(), LG_Req_Del_Reseau_Title(), LG_Req_Del_Reseau(), LG_Req_Del_Group_Title(), LG_Req_Del_Group(),
    LG_Req_Del_Priz_Title(), LG_Req_Del_Priz(), LG_Req_Del_Priz_Relais() As String
    Public LG_CB_Report1(), LG_CB_Report2(), LG_CB_ReportPerso() As String

    Public LG_mn() As String
    Public LG_Sélectionner() As String

    'Onglet Calendrier
    Public Lg_Calendriers(), LG_L_Cal_Name(), LG_L_Cal_Name_Title(), Lg_Cal_Info_Edit(), LG_Envoyer_Date(), LG_Cal_GroupGoublon(), LG_Cal_Goublon(), LG_Cal_Prefs_Title(),
    LG_holidays(), Lg_Title_Date1(), Lg_Format_Date(), LG_CalListCopy(), LG_But_Modele_Calendrier(), LG_But_Import(), LG_Import_Err() As String
    Public Lg_Title_Time1(), Lg_Format_Time(), Lg_Format_Time2() As String

    Public LG_CalMenuAddGrp(), LG_CalMenuSuprGrp(), LG_CalMenuNewCal(), LG_CalMenuDupCal(), LG_CalMenuRenCal(), LG_CalMenuSuprCal(), LG_CalMenuParamAv(), LG_CalMenuExp(), LG_CalMenuImp() As String

    ' Titres
    Public LG_Title_NewCalendarGroup(), LG_Req_Del_Calendar_Group_Title(), LG_Title_NewCalendar(), LG_Title_RenameCalendar(), LG_Title_RenameGroupCalendar() As String

    Public LG_Title_DupliquerCalendar(), LG_Calendar_Dupliquer_Title() As String

    ' Message de validation
    Public LG_NewCalendarGroup(), LG_Req_Del_Calendar_Group(), LG_Req_Del_Calendar_Title(), LG_Req_Del_Calendar(), LG_Req_Rename_Calendar(), LG_Req_Rename_Group_Calendar(), LG_GZ_Master_Type2(), LG_GZ_Master_Type3(), LG_NewCalendar(), LG_DupliquerCalendar(), LG_Calendar_Dupliquer1(), LG_Calendar_Dupliquer2(), LG_Import(), LG_Export() As String
    Public LG_Dupliquer(), LG_Dupliquer_NoHolidays() As String

    ' actions sur les calendriers
    Public LG_Actions_Cal_Edit_Week_Start(), LG_Actions_Cal_Edit_Week_Run(), LG_Actions_Cal_Edit_End_Action(), LG_Actions_Cal_Edit_End(), LG_Actions_Cal_Edit_Duplicate() As String

    Public Lg_Cal_Date_Debut(), Lg_Cal_Date_modif(), LG_Cal_Date_End_Max(), LG_Cal_Date_last_Event() As String
    ''' <summary>
    ''' The suffixed variants such as LG_Actions_Conso1, LG_Actions_Conso1_1 and LG_Actions_Conso1_2
    ''' are separate fields, so each must be allocated and filled on its own.
    ''' </summary>
    Public LG_Actions_Conso_USBKey(), LG_Actions_Conso_USBKey1(), LG_Actions_Conso_USBKey2(), LG_Actions_Conso1(), LG_Actions_Conso1_1(), LG_Actions_Conso1_2(), LG_Actions_Conso2(), LG_Actions_Conso3() As String
    ''' <summary>
    ''' Arrays are reference types, so copying one of these fields into a local variable shares its
    ''' elements. Changing an element through either name changes it for both.
    ''' </summary>
    Public LG_Conso_moy(), LG_Err_Exp_CSV(), LG_MailObjectConso(), LG_MailMessageConso(), LG_Err_Cal(), LG_Compare(), LG_Difference(), LG_Soit(), LG_alerteConsoDate0(), LG_alerteConsoDate1(), LG_alerteConsoDate2(), LG_Textdefaut_Pile() As String


    'Autre
    Public Lg_Bonjour(), Lg_Login(), Lg_Password(), Lg_AddUser(), Lg_APropos(), Lg_Definition_Mail(), Lg_Chg_User(), Lg_Chg_PassWord(), Lg_LoosePassword(), Lg_ib_Deconecter(), LG_Err_Log(), Lg_ib_Admin(), Lg_ib_User1(), Lg_ib_User2() As String

    ''' <summary>
    ''' Public array fields expose both the reference and the elements. Any code can assign a
    ''' different array, changing the length seen by all later readers, or overwrite single elements
    ''' in place.
    ''' </summary>
    Public LG_Onglet_Reseau(), LG_Res_Name(), LG_Group_Name(), LG_ModeDemo(), LG_IP_Address_Dist(), LG_IP_Address(), LG_Port(), LG_FileEmplacement(), LG_Req_Filefolder(), LG_Req_FilefolderRestart(), LG_Langue(), LG_Reseau_Doublon(), LG_Req_No_Calendar(), LG_LangueActuelle(), LG_ThemeActuel() As String
    Public LG_GZ_Master(), LG_GZ_Slave(), LG_New_Group_Name(), LG_Master(), LG_Slave(), LG_CreationUtilisateur() As String
    Public LG_L_NewRes(), LG_Title_NewRes(), LG_NewRes(), LG_Commentaire(), LG_GZ_Type(), LG_GZ_Name(), LG_GZ_Localisation(), LG_GZ_Mode(), LG_GZ_MAC(), LG_GZ_UnicID(), LG_GZ_Calendar(), LG_GZ_Category(), LG_GZ_Categories(),
    LG_GZ_ReportOff(), LG_GZ_DefaultState(), LG_GZ_DefaultSt(), LG_GZ_CheckAlertekWh(), LG_GZRelaisRF(), LG_GZ_OutOfOrder(), LG_GZ_Rename_Res(), LG_GZ_Rename_Group(), LG_GZ_Rename_loc(), LG_GZ_Rename_GZ() As String
    ''' <summary>
    ''' The numbered names are distinct variables, not elements of one array, so the number in a
    ''' name cannot be chosen by a computed index. Code must name each field directly, and the
    ''' numbers here are not contiguous.
    ''' </summary>
    Public LG_GZ_Type_Non_associe(), LG_GZ_Slave_Type1(), LG_GZ_Slave_Type2(), LG_GZ_Slave_Type3(), LG_GZ_Slave_Type4(), LG_GZ_Slave_Type5(), LG_GZ_Slave_Type6(), LG_GZ_Slave_Type9(), LG_GZ_Slave_Type10(), LG_GZ_Master_Type1() As String
    Public LG_GZ_Modified(), LG_GZ_Updated(), LG_Ajouter(), LG_Supprimer(), LG_GZ_AjouterUnRéseau(), LG_GZ_SupprimerLeRéseau(), LG_GZ_AjouterUnGroupeDeGreenPriz(), LG_GZ_SupprimerLeGroupe(), LG_GZ_AjouterUneGreenPrizEsclave(), LG_GZ_SupprimerLaGreenPriz(),
    LG_Title_RenameRes(), LG_RenameRes(), LG_GZ_AssocierUnCalendrier(), LG_GZ_AssocierUnCalendrierLoc(), LG_GZ_AssocierUnCalendrierGroup(), LG_GZ_AssocierUnCalendrierRes() As String
    Public LG_Synchroniser(), LG_GZ_SynchroniserLesGreenPrizResLAN(), LG_GZ_SynchroniserLesGreenPrizGroupLAN(), LG_GZ_SynchroniserLesGreenPrizResUSB(), LG_GZ_SynchroniserLesGreenPrizGroupUSB(), LG_GZ_SynchroniserLesGreenPrizUSBKey(),
    LG_GZ_1GZ_Sel(), LG_GZ_xGZ_Sel_Loc(), LG_GZ_xGZ_Sel_Group(), LG_GZ_xGZ_Sel_Res() As String
    ''' <summary>
    ''' The prefix is written in different letter cases (LG_LOCGZ_ versus LG_LocGZ_), which has no
    ''' effect because VB resolves names case-insensitively.
    ''' </summary>
    Public LG_LOCGZ_Title2(), LG_LOCGZ_Title(), LG_LOCGZ_Libelle_Ajouter(), LG_LOCGZ_Libelle_Modifier(), LG_LOCGZ_Nouvelle(), LG_LOCGZ_Modification(), LG_LocGZ_aucune() As String

    'Group Prefs
    Public LG_GZ_Group_Prefs_Title(), LG_Report_Defaut(), LG_GZ_Group_Prefs_RepExtTitle(), LG_GZ_Group_Prefs_RepExt1(), LG_GZ_Group_Prefs_RepExt2(), LG_GZ_Group_Prefs_NRJ(), LG_GZ_Group_Prefs_NRJ_LAN_OFF(), LG_GZ_Group_Prefs_NRJ_Switch_OFF(), LG_GZ_Group_Prefs_L_DRA_SiteLabel(), LG_RFChannel(), LG_RFChannelTitle(), LG_GZ_Group_Prefs_Smartphone_Title(), LG_GZ_Group_Prefs_Smartphone_CheckEN() As String

    'Cal Prefs
    Public LG_Cal_Expire(), LG_Cal_Expired(), LG_Cal_DateOk(), LG_Cal_Expire24(), LG_Cal_ExpirexDay(), LG_Cal_AttExpired(), LG_Nom_(), LG_GestCal(), LG_Check_Expir_Repeat_cal(), LG_Info_Expir_Repeat_cal(), LG_Pref_Heures(), LG_Pref_Holidays(), LG_Start_Heure(), LG_End_Heure(), LG_WeekWork(), Lg_ib_Edit_Holidays(), Lg_ib_Import_Holidays() As String


    'Prefs
    Public LG_Prefs_Cal(), LG_Prefs_Cal1(), LG_Prefs_Cal2(), LG_Prefs_Comm(), LG_Prefs_CommRD1(), LG_Prefs_CommRD2(), LG_Prefs_ReqFile(), LG_Prefs_themes(), LG_Prefs_ButNewthemes(), LG_Prefs_DateHeure(), LG_Heure_été(), LG_Prefs_Res_Elec(), LG_Prefs_U_Elec(), LG_Prefs_U_Price(), LG_ib_RefreshTheme(), LG_Val_Conv(), LG_Heure_Ete_Hiver() As String
    Public LG_AutoDwlTitle(), LG_AutoDwlPeriod() As String
    ''' <summary>
    ''' This is a rank-2 table among rank-1 arrays, so reading it needs two indices. Once it is
    ''' allocated, GetLength(0) and GetLength(1) give the size of each dimension.
    ''' </summary>
    Public LG_AutoDwlPeriodList(,) As String
    Public LG_AutoDwlJourMois(), LG_AutoDwlHeureJour(), LG_AutoDwlJourSemaine(), LG_AutoDwlN(), LG_AutoDwlInfo() As String
    ''' <summary>
    ''' LG_Cat_Ok and LG_Cat_Cancel are separate from LG_Ok and LG_Cancel declared above, so filling
    ''' one pair leaves the other Nothing.
    ''' </summary>
    Public LG_New_Categorie(), LG_Add_Categorie_Title(), LG_Add_Categorie(), LG_Del_Categorie(), LG_GZ_ssCategorie(), LG_Cat_Cancel(), LG_Cat_Ok() As String

    'Conso
    Public LG_But_Load_Conso(), LG_But_Conso_live() As String
    Public LG_Total(), LG_Moyenne() As String
    ''' <summary>
    ''' These share the base names of the line above with a 2 suffix but are rank-2 and unrelated in
    ''' storage to LG_Total and LG_Moyenne. An index pattern valid for one does not apply to the
    ''' other.
    ''' </summary>
    Public LG_Total2(,), LG_Moyenne2(,) As String
    Public LG_Conso_Info1(), LG_Conso_Info2(), LG_Conso(), LG_Conso_Categories(), LG_Date_Du(), LG_Date_Au(), LG_ChoixConso(), LG_ConvertkWh(), LG_Connexion_(), LG_Connexion_Ok(), LG_Connexion_LAN_Err(), LG_Connexion_WAN_Err(), LG_ConnexionRF_Err(), LG_Conso_Connexion_err(), LG_Conso_ModeTri(), LG_Conso_PhaseA(), LG_Conso_PhaseB(), LG_Conso_PhaseC(), LG_DlConso_Title(), LG_ExportConso(), LG_USB_Key_Ok(), LG_Conso_USBKey_Conso_Updated() As String
    Public LG_Conso_realTime() As String
    Public LG_Conso_StatutCom() As String
    Public LG_Conso_GZ_Statut() As String

    'Sync
    Public LG_Sync_Title_LAN(), LG_Sync_Title_WAN(), LG_Sync_Title_USB(), LG_Sync_Title_USBKey(), LG_Synch(), LG_Err_IP(), LG_Err_Code(), LG_Err_Master(), LG_Err_comm(), LG_Collecte_Err(), LG_Collecte_OK(), LG_Err_Socket(), LG_Sync_Ok(), LG_Sync_Err(), LG_Sync_Abort(), LG_Sync_USB_Master_not_Found(), LG_Sync_All_Network(), LG_Sync_But_Sychroniser(), LG_Sync_But_Enregistrer(), LG_Sync_Insert_USBKey() As String

    'Appairage
    Public LG_Pairing_Title(), LG_Pairing_Accessory_Title(), LG_PairingSearch(), LG_SearchMod(), LG_Pairing(), LG_PairingModule(), LG_Pairing_Params(), LG_Pairing_Ok(), LG_Pairing_Err(), LG_Err_Pairing_Exist(), LG_Err_Pairing_Version1(), LG_Pairing_Req_Update(), LG_Err_Pairing_Accessory_Exist(), LG_Pairing_Accessory_Ok() As String
    Public LG_ButNext(), LG_ButBack(), LG_SetDate_Title(), LG_Sending_Date(), LG_Send_Err(), LG_Envoyer(), LG_Force_MA_Title(), LG_Mode_Cal(), LG_Mode_ON_Timer(), LG_Mode_OFF_Timer(), LG_Mode_ON_F_Log(), LG_Mode_OFF_F_Log(), LG_jusquau(), LG_Sending_Mode() As String

    'Utilisateurs
    Public LG_User_Login_(), LG_User_Pass1_(), LG_User_Pass2_(), LG_User_Admin(), LG_User_User1(), LG_User_User2(), LG_Profile(), LG_ReallyDelUser(), LG_Mode_User_Admin(), LG_Mode_User_User1(), LG_Mode_User_User2(),
    LG_User_Mail_Address_(), LG_User_Mail_Address_2(), LG_User_Mail_smtp_(), LG_User_Mail_User_(), LG_User_Mail_Password_(), LG_User_Mail_SendMail_(), LG_User_DelUser_(), LG_Valid(), LG_Doublon_Login(), LG_Del_Privilege() As String
    Public LG_Send_Mail(), LG_Login_not_found(), LG_SendMailOk(), LG_SendMailErr(), LG_MailnotDefined(), LG_ParamMailfail(), LG_AddUser_Ok(), LG_MailObject1(), LG_MailMessage1(), LG_MailObjectTest(), LG_MailMessageTest() As String
    ''' <summary>
    ''' ThemeInfoFile lacks the LG_ prefix but is declared the same way, as a String array that
    ''' starts as Nothing.
    ''' </summary>
    Public ThemeInfoFile(), LG_Info_Theme(), LG_Mode_Demo(), LG_PiloteUSB() As String
    Public LG_CSV_Header_Kwatt(), LG_CSV_Header_Watt(), LG_CSV_Header2(), LG_CSV_Header3(), LG_CSV_File_Hour(), LG_CSV_File_Day() As String

    'Comparateur
    Public LG_Comparateur(), LG_Comp_Reseau(), LG_Comp_Groupe(), LG_Comp_Module(), LG_Comp_Localisation(), LG_Comp_Categories(), LG_NoFilter(), LG_Comp_Periode(), LG_Comp_du(), LG_Comp_au(), LG_Comp_et(), LG_Comp_Resume(), LG_Comp_Evol(), LG_Comp_Dep(),
    LG_Comp_Cons_Elec(), LG_Comp_Emis_CO2(), LG_LocalisationVideComp(), LG_GroupeVideComp(), LG_Comp_Bottom_Text(), LG_Conso_Info(), LG_Prefs_Rejet_CO2(), LG_Comparer() As String

    'Status
    Public LG_Sts_Title(), LG_Sts_Connexion(), LG_Sts_Status(), LG_Sts_Mode(), LG_Sts_Firmware(), LG_Sts_Mode_Calendar(), LG_Sts_Cal_Out_Mode(), LG_Sts_Mode_Report(), LG_Sts_Mode_ON_Timer(), LG_Sts_Mode_OFF_Timer(), LG_Sts_Mode_OFF_TemperatureHi(), LG_Sts_Mode_OFF_TemperatureLo(),
    LG_Sts_Mode_ON_TemperatureHi(), LG_Sts_Mode_ON_TemperatureLo(), LG_Sts_Statut_Avance(), LG_Sts_Date_GZ(), LG_Sts_RSSI(), LG_Sts_Trame_RF(), LG_Sts_Req_RF() As String

    'Proprietes
    Public LG_GZ_AfficherProprietesRes(), LG_GZ_AfficherProprietesGroup(), LG_GZ_AfficherProprietesLoc(), LG_GZ_AfficherProprietesGZ(), LG_ProprieteTitre(), LG_ProprieteRead(), LG_ProprieteEnd(), LG_ProprieteCSV(), LG_Refresh(), LG_TxtalerteConso(), LG_Check_DRA_Effacement() As String
    Public LG_ProprieteCSV_Header(), LG_proprieteCSV_HeaderLine(), LG_proprieteCSV_Reseau(), LG_proprieteCSV_Groupe(), LG_proprieteCSV_Localisation(), LG_proprieteCSV_Module(), LG_proprieteCSV_MAC(), LG_proprieteCSV_Type(), LG_proprieteCSV_Statut(), LG_proprieteCSV_Mode(), LG_proprieteCSV_Firmware() As String
    Public LG_About_Tabinfo(), LG_About_Tabparam(), LG_About_Tabapp() As String

    'Appairage RF
    Public LG_RF_Pairing_Type(), LG_RF_Pairing_Type1(), LG_RF_Pairing_Type2(), LG_RF_Pairing_SelMod(), LG_RF_Pairing_InfoButton(), LG_RF_Pairing_Found(), LG_RF_Accessory1_Pairing_Found(), LG_RF_Accessory2_Pairing_Found(), LG_RF_Accessory3_Pairing_Found(), LG_Pairing_(), LG_Info_Relai() As String
    ''' <summary>
    ''' For Each over one of these arrays visits its elements in index order, including any element
    ''' still Nothing.
    ''' </summary>
    Public LG_But_SearchAuto(), LG_RF_Search_Info(), LG_Search_Title(), LG_Retry(), LG_Search_Found(), LG_Search_DirectOk(), LG_Search_NotFound(), LG_Search_Direct(), LG_Search_R1(), LG_Search_R2() As String


    'Update Firmware
    Public LG_MAJ_Title(), LG_Update(), LG_FileROM(), LG_ROM_File_Sel(), LG_ROM_Files_Sel(), LG_ROM_NoFiles_Sel(), LG_UpdateOk(), LG_UpdateTransmit(), LG_Update_AlreadyUpdated(), LG_Wait_Reboot(), LG_UpdatedPending(), LG_UpdatedalreadyPending(), LG_Updating(), LG_UpdateErr_File1(), LG_UpdateErr_File2(), LG_Update_Mode(), LG_Update_Mode1(), LG_Update_InfoMode1(), LG_Update_Mode2(), LG_Update_InfoMode2(), LG_Err_NofileROM(), LG_Err_FileType1(), LG_Err_FileType2(), LG_Menu_Update(), LG_Err_WriteFlash(), LG_Updating_Info(), LG_UpdateFinished_Info() As String


    'Status
    Public LG_Sts_DefaultState() As String

    'Export infos reseau
    Public LG_GZ_ExportInfoNetwork(), LG_CreatePassword(), LG_CreatePassword2(), LG_Filter_ExportInfoFile(), LG_Title_ExportInfoFile() As String

    ''' <summary>
    ''' Assigning Nothing to a field, or using Erase on it, returns it to the unallocated state,
    ''' after which indexing fails again.
    ''' </summary>
    Public LG_ErreurTransfert(), LG_SyncNec(), LG_NocalGZ(), LG_NocalGZSync(), LG_StatutGZOk(), LG_StatutGZFirmware(), LG_StatutGZPairing(), LG_LoadingTxt(), LG_LoadingNetwork(), LG_LoadingNetworkCount(), LG_Search_Relay_Err() As String

    'A propos
    Public LG_faqtxt(), LG_qckstarttxt(), LG_qckstart(), LG_savtxt(), LG_gammecomptxt(), LG_gammelogtxt(), LG_sharetxt(), LG_garantiestxt(), LG_newstxt(), LG_pressetxt(), LG_resplustxt(), LG_versiontxt(), LG_About(), LG_tabtxtinfo(), LG_tabtxtparams(), LG_tabtxtappairage(), LGtabtxtPJ() As String
    Public LG_InfosGenTabInfoModule(), LG_LabelAppairTabInfoModule(), LG_LabelParamsTabInfoModule(), LG_CompAcc(), LG_NotiAcc(), LG_WebAcc(), LG_ModuleONHowtoCal(), LG_ModuleOFFHowtoCal(), LG_OKHowToCal(), LG_CocheRememberHowToCal(), LG_NextWeek(), LG_WeekNow(), LG_PrevWeek(), LG_debcal(), LG_fincal(), LG_deractcal(), LG_dupsemaine() As String
    Public LG_TxtPanelTabParamGlobaux(), LG_TxtPanelTabPersonnalisation(), LG_TxtPanelTabParamConso(), LG_LabelTxtDecouvrez(), LG_LabelTxtInstallez(), LG_LabelTxtAchetez(), LG_LabelTxtVersionning(), LG_LabelTxtDepannez(), LG_LabelTxtUtilisez() As String

    'Menus reseau
    Public LG_ResMenuSuprRes(), LG_ResMenuSuprGrp(), LG_ResMenuSuprMod(), LG_ResMenuRename(), LG_ResMenuLinkCal(), LG_ResMenuSyncLAN(), LG_ResMenuSyncUSB(), LG_ResMenuSyncUSBK(), LG_ResMenuStatusRes(), LG_ResMenuUpdteF(), LG_ResMenuExpRes(), LG_Supr_Loc() As String
    Public LG_recupconso(), LG_recupconsoclick(), LG_exportusb(), LG_importusb(), LG_csv1j(), LG_csv1h(), LG_envoimail(), LG_acquitteralerte(), LG_Conso_Date_Error(), LG_ttcocher(), LG_ttdecocher(), LG_cocherttgrp(), LG_decocherttgrp(), LG_GZ_IpDistanteNonSelectionne(), LG_GZ_IpDistanteSelectionne() As String
    ''' <summary>
    ''' The order of names within a list has no runtime meaning, because each field is independent.
    ''' Long lists like this one can be reordered or split into several statements without changing
    ''' behaviour.
    ''' </summary>
    Public LG_About_MsgSympaAbout(), LG_HHMGrp(), LG_Date_PC(), LG_Theme_howto(), LG_Info_Ferie(), LG_Effect_Dup(), LG_Effect_jrsferies(), LG_filtre_Dup(), LG_DLCONSO(), LG_Close(), LG_BAO(), LG_HowToAppair(), LG_HowToAppairAccessory(), LG_SaveOk(), LG_EnvoiMGZRL(), LG_Custom_Volt(), LG_ExporterValid(), LG_TensVolt(), LG_ModifUserSaveOk(), LG_SyncOk(), LG_MAF_OK() As String
    Public LG_Dnl_Search_Update_File(), LG_Dnl_Update_File(), LG_Dnl_No_Update(), LG_Dnl_No_Internet(), LG_Update_MAJ1(), LG_Update_MAJ2(), LG_Update_MAJ3(), LG_Update_MAJL1(), LG_Update_MAJL2(), LG_Pairing_Req_Update2(), LG_Downgrade_Firmware(), LG_Downgrade_Firmware_Rep(), LG_Alert_Version_DnlConso1(), LG_Alert_Version_DnlConso2() As String
    Public LG_TitleMajF(), LG_L_Intro_MjF(), LG_L_P1_MjF(), LG_L_P2_MjF(), LG_L_atn_MjF(), LG_L_MOREINF(), LG_Cal_ExpireCrt(), LG_Textappair(), LG_Nocons(), LG_Cal_Nocal(), LG_Nomodule(), LG_NewNotifs() As String

    'Info-bulles
    Public LG_BAOTT(), LG_ParamGlob(), LG_TabBord(), LG_ReseauxTT(), LG_CalendarsTT(), LG_ConsosTT(), LG_MGZPTT(), LG_SaveTT(), LG_ModUsers(), LG_FirstLog(), LG_PrefGrp(), LG_ModeLAN(), LG_ExplCats(), LG_AjtLocList(), LG_AddCat1TT(), LG_AddCat2TT(), LG_AddCat3TT(), LG_ViewCal(), LG_ModeRelai(), LG_AprObl(), LG_StatutTT(), LG_ModeDftTT(), LG_DescSeuilAlert(), LG_NGrpCalTT(), LG_NCalTT() As String
    Public LG_Reporting(), LG_Suggering(), LG_GotMgZRC(), LG_Day(), LG_Hour(), LG_newloc(), LG_MvsIP(), LG_Erreur(), LG_Parcourir(), LG_ExplicationExpusb(), LG_ExplicationImpusb(), LG_ExpDonnesReseauPrRecupConso(), LG_ImpDonnesReseauPrRecupConso(), LG_ExpDonnesReseauPrRecupConsoTT() As String
    Public LG_Relais1RF(), LG_Relais2RF(), LG_FRL1(), LG_FRL2(), LG_PrecautionAppairage(), LG_SelFirmUpd(), LG_Retourlog(), LG_Type(), LG_Mac_Add(), LG_Denomination(), LG_Version() As String

    'Accessoires
    Public LG_Accessory_Button_Config() As String
    ''' <summary>
    ''' This rank-2 table differs in name from the rank-1 LG_Accessory_Button_Config above only by
    ''' the trailing s. The compiler rejects an index count that does not match the rank, so a
    ''' mix-up shows at build time.
    ''' </summary>
    Public LG_Accessory_Button_Configs(,) As String
    Public LG_Accessory_Temp_High_Config(), LG_Accessory_Temp_Low_Config(), LG_Accessory_RF_Button(), LG_Accessory_RF_Temperature(), LG_Accessories() As String
    Public LG_Accessory_RF_Configs(,) As String
    Public LG_Add_Accessory(), LG_AccessoryList(), LG_AccessorySel(), LG_Accessory_Type1(), LG_Accessory_Type2(), LG_Accessory_Type3(), LG_Req_Del_Accessory_Title(), LG_Req_Del_Accessory(), LG_Accessory_List_empty(), LG_Accessory_List_Select(), LG_Accessory_List_View(),
    LG_AcceroryNotCompatible(), LG_Req_Disassociate_Accessory(), LG_Button_num(), LG_Tsensor(), LG_Accessory_Asso(), LG_Accessory_NoAsso(), LG_Sts_Temperature_Value(), LG_Sts_Temperature_ND() As String
    Public LG_Err_Save_Files(), LG_Res_File_Err1(), LG_Res_File_Err2(), LG_Res_File_Err3() As String

    'Energie
    Public LG_Triphase_Phase_Mode(,), LG_Energy_Type(,) As String
    Public LG_Sel_Energy1_Title(), LG_Sel_Energy2_Title(), LG_Sel_Energy1_Info(), LG_Sel_Energy2_Info(), LG_Sel_EnergyType_Info(), LG_Sel_EnergyType_Title(), LG_Sel_EnergyType_Repeat_Settings(), LG_Sel_EnergyType_Network() As String
    ''' <summary>
    ''' No member here has an initializer, so every array must be assigned before first use. A read
    ''' from an unassigned array fails at the indexing point rather than at startup.
    ''' </summary>
    Public LG_Date_Master_OK(), LG_Date_Master_KO(), LG_Conso_Fly_Total(), LG_Conso_Fly_Moy(), LG_Conso_Periode(), LG_Conso_Horaire(), LG_Inconnu(), LG_SavingNetwork() As String
End Module
