''' <summary>
''' Holds the state and constants that the whole program shares: the network tree (RGZ of Str_GZ,
''' each with Groups of Str_GZ_Groups, each with Priz of Str_priz), the quarter-hour calendar grids,
''' consumption buffers, user accounts, preferences and interface colors. There are no methods, so
''' other code reads and writes these fields directly and must keep each array in step with its
''' count field, for example RGZ with RGZ_Count and Users with Nb_Users. Arrays declared without a
''' size stay Nothing until sized, and the selection indices start at -1, an index no array holds.
''' </summary>
Module Variables_Globales

    '------------------------------------------------------------------------------------------------------------------------
    'Objet Str_User : Gestion des logins
    '------------------------------------------------------------------------------------------------------------------------
    Public Structure Str_User
        Dim Privilege As Integer
        Dim login As String
        Dim User_Password As String
        Dim Mail_address As String
        Dim Mail_smtp As String
        Dim Mail_UserName As String
        Dim Mail_PassWord As String
    End Structure

    
    Public Version As String = "2.3.19 (6/05/2021)"
    ''' <summary>
    ''' Built once when the module initializes; assigning Version later does not change Version1.
    ''' </summary>
    Public Version1 As String = "Version " & Version
    Public Firmware_Build As String = ""
    Public Version_Build As String = ""

    Public Const Log_Debug As String = "GzDebuger"
    Public Const Log_DRA As String = "Gz01DRA"
    Public Const Version_Dnl_Conso As String = "V2.3.00"
    Public Const Min_Version_Master As Integer = 300
    Public Const Min_Version_Slave As Integer = 300
    Public Const Min_Version_Triphase As Integer = 300
    Public Mode_Demo As Boolean = False
    Public W_border As Integer
    Public H_Caption As Integer
    Public Const MAX_GZ As Integer = 101
    ''' <summary>
    ''' The three socket timeouts grow from 2000 through 5000 to 13000, and the retry counts below
    ''' go from 5 for LAN to 20 for WAN.
    ''' </summary>
    Public Const CST_TIMEOUTSOCKET As Integer = 2000
    Public Const CST_TIMEOUTSOCKET_DISTANT As Integer = 5000
    Public Const CST_TIMEOUTSOCKET_RELAIS As Integer = 13000
    Public Const CST_RETRY_LAN As Integer = 5
    Public Const CST_RETRY_WAN As Integer = 20

    ''' <summary>
    ''' With these defaults the low threshold 15 sits below the high threshold 22, with a hysteresis
    ''' of 1.
    ''' </summary>
    Public Const CST_TEMP_HYSTERESIS As Integer = 1
    Public Const CST_TEMP_SEUIL_HAUT As Integer = 22
    Public Const CST_TEMP_SEUIL_BAS As Integer = 15

    Public Const CST_TEMP_SELECT_HAUT As Integer = 0
    Public Const CST_TEMP_SELECT_BAS As Integer = 0

    Public Const Coef_mA As Double = 317.3
    Public Const Coef_mA_Monophase_4x As Double = 7139.25
    Public Privilege As Integer
    ''' <summary>
    ''' The three user levels take the values 1 to 3; the default value of Privilege, 0, matches
    ''' none of them.
    ''' </summary>
    Public Const LOG_ADMIN As Integer = 1
    Public Const LOG_ADVANCED_USER As Integer = 2
    Public Const LOG_SIMPLE_USER As Integer = 3
    ''' <summary>
    ''' Ten voltages at indices 0 to 9; 230 appears twice, at 7 and 9, so Array.IndexOf(U_res, 230)
    ''' returns 7.
    ''' </summary>
    Public U_res() As Integer = New Integer() _
           {100, 110, 115, 120, 127, 130, 220, 230, 240, 230}
    Public LAN_trame_Count As Byte
    'Calendar
    Public RGZ_params As Integer
    Public Const RGZ_Params_HeureEté As Integer = 1
    Public RGZ_Params_Tension_Ind As Integer = 7

    ''' <summary>
    ''' One hour of readings: for each quarter (00, 15, 30, 45) three values P1 to P3, twelve
    ''' Integers in all; Type is a Byte, the same width as the ENERGY_TYPE_* constants.
    ''' </summary>
    Public Structure Str_ConsoValue
        Dim Type As Byte
        Dim ValueP1_00 As Integer
        Dim ValueP2_00 As Integer
        Dim ValueP3_00 As Integer
        Dim ValueP1_15 As Integer
        Dim ValueP2_15 As Integer
        Dim ValueP3_15 As Integer
        Dim ValueP1_30 As Integer
        Dim ValueP2_30 As Integer
        Dim ValueP3_30 As Integer
        Dim ValueP1_45 As Integer
        Dim ValueP2_45 As Integer
        Dim ValueP3_45 As Integer
    End Structure


    'Parametres sauvegardes
    Public Const const_tarif As Double = 0.14
    Public Const const_co2 As Double = 0.085
    Public Const const_tension As Integer = 230
    ''' <summary>
    ''' Refers to AUTODOWNLOAD_NEVER before its declaration, which VB allows for constants, so the
    ''' preference starts at 0.
    ''' </summary>
    Public Prefs_AutoDownload As Integer = AUTODOWNLOAD_NEVER
    ''' <summary>
    ''' Options 0 to 6 are plain sequential codes, so one preference holds exactly one of them, not
    ''' a combination.
    ''' </summary>
    Public Const AUTODOWNLOAD_NEVER As Integer = 0
    Public Const AUTODOWNLOAD_START_PC As Integer = 1
    Public Const AUTODOWNLOAD_EACH_HOUR As Integer = 2
    Public Const AUTODOWNLOAD_DAYLY As Integer = 3
    Public Const AUTODOWNLOAD_WEEKLY As Integer = 4
    Public Const AUTODOWNLOAD_EACH_MONTH As Integer = 5
    Public Const AUTODOWNLOAD_N_DAYS As Integer = 6
    Public Prefs_Monnaie As String = "€"
    Public Prefs_AutoDownloadJour As Integer = 15
    Public Prefs_AutoDownloadHeure As Integer = 8


    ''' <summary>
    ''' Device types run from 0 to 10; the master types are 0, 6 and 9, and the three-phase slave is
    ''' 10.
    ''' </summary>
    Public Const GZ_TYPE_MASTER_BOX As Integer = 0
    Public Const GZ_TYPE_SLAVE_WALL As Integer = 1
    Public Const GZ_TYPE_SLAVE_TRUNK As Integer = 2
    Public Const GZ_TYPE_SLAVE_STRIP As Integer = 3
    Public Const GZ_TYPE_SLAVE_SCREWABLE As Integer = 4
    Public Const GZ_TYPE_SLAVE_EOM As Integer = 5
    Public Const GZ_TYPE_MASTER_EOM As Integer = 6
    Public Const GZ_TYPE_SLAVE_RAIL_DIN As Integer = 7
    Public Const GZ_TYPE_SLAVE_ENCASTRABLE As Integer = 8
    Public Const GZ_TYPE_MASTER_BOX_SLIM As Integer = 9
    Public Const GZ_TYPE_SLAVE_TRIPHASE As Integer = 10

    ''' <summary>
    ''' Twelve slots, 0 to 11, one for each Type_GZ value from GZ = 0 to GB_SOD = 11.
    ''' </summary>
    Public ImageList_Type_GZ(11) As Image
    ''' <summary>
    ''' Slots of ImageList_Type_GZ, in the order of the Ima_Index that Get_GZ_Type returns.
    ''' </summary>
    Public Enum Type_GZ As Integer
        GZ = 0
        PM = 1
        VSC = 2
        GABSC = 3
        GABSB = 4
        GABS2 = 5
        GABS1 = 6
        GB_SO = 7
        GMRSC = 8
        GMRDC = 9
        GMRDC25 = 10
        GB_SOD = 11
    End Enum
    ''' <summary>
    ''' Load type of a plug, stored in Str_priz.Type. That field also holds 0 and 6 for the masters
    ''' and 10 for three-phase, and a new outlet starts at 1 ("1 pour 1000W" in Form_AssocierGZ.3),
    ''' so these values start at 1 and leave out 0, 6 and 10.
    ''' </summary>
    Public Enum TypePriz As Integer
        Smart_Mono_1000 = 1
        Moteur = 2
        Smart_Mono_3000 = 3
        Radiateur_Panel = 4
        Radiateur_Horizon = 5
        Radiateur_Galawave_500_1000 = 7
        Radiateur_Vierge_Fonte = 8
        Smart_Mono_3300 = 9
        Radiateur_Plus = 11
        Radiateur_SFactory_7 = 12
    End Enum
    ''' <summary>
    ''' Picture states of Set_Picto_Etat for a network: 0 green, 1 orange, 2 red.
    ''' </summary>
    Public Enum Etat_GZ As Integer
        Ok = 0
        Inconnu = 1
        Erreur = 2
    End Enum
    ''' <summary>
    ''' Pages of TabControl1.
    ''' </summary>
    Public Enum Onglets As Integer
        Accueil = 0
        Reseau = 1
        Calendrier = 2
        Conso = 3
        Prefs = 4
        Aide = 5
        Chgt_Utilisateur = 6
    End Enum


    'Parametre associé a un groupe
    Public Const Mode_Calendar As Integer = 0
    ''' <summary>
    ''' Group modes are sequential codes 0 to 2, held one at a time, unlike the Param1 bits below.
    ''' </summary>
    Public Const Mode_Forced_On As Integer = 1
    Public Const Mode_Forced_Off As Integer = 2

    ''' <summary>
    ''' Param1 values are distinct bits, so they combine with Or and are tested with And: Param1 = 5
    ''' means Default_State (1) and DRA (4) are set, and 5 And Param1_HS gives 0.
    ''' </summary>
    Public Const Param1_Default_State As Integer = 1
    Public Const Param1_HS As Integer = 2
    Public Const Param1_DRA As Integer = 4
    Public Const Param1_CmdRelay As Integer = 8

    Public Const Default_Status_Err_Send As Integer = 1


    Public Const Conso_Status_Err_Com As Integer = 1
    Public Const Conso_Status_ConsoUpdated As Integer = 2

    Public Prefs_AlerteConso_Date_Acq As UInt32

    Public Const Param_Flags_NRJ_Lan_Off As Integer = 1
    Public Const Param_Flags_NRJ_Switch_Off As Integer = 2

    Public Const Res_Flag_IpDistante As Integer = 1

    'Structure GROUPE

    Structure Str_location
        Public Name As String
        Public Deployed As Boolean
    End Structure

    Structure Str_Accessory
        Public Name As String
        Public MAC As UInt64
        Public Type As Integer
        Public ID_Firmware As String
        Public Hi_Firmware As Byte
        Public Lo_Firmware As Byte
    End Structure

    ''' <summary>
    ''' Assigning a Str_GZ_Groups to another variable copies the structure but not its arrays, so
    ''' both copies share the same Priz, Location, Accessory and RF_* arrays; a change to an element
    ''' through one is seen through the other.
    ''' </summary>
    Structure Str_GZ_Groups
        Public Name As String
        Public IP As String
        Public Port As Integer
        Public RF_Canal As Integer
        Public RF_ID As Integer
        Public Modified As Boolean
        Public Priz_Count As Integer
        ''' <summary>
        ''' Nothing until sized with ReDim, so code that reads Priz_Count entries needs the array
        ''' sized to at least that many first.
        ''' </summary>
        Public Priz() As Str_priz
        Public Nb_Location As Integer
        Public Location() As Str_location
        Public Date_modification As Long
        Public Report1_Index15mn As Integer
        Public Report2_Index15mn As Integer
        Public Param_Flags As Integer
        Public Param_Smartphone_Password As String
        Public Param_Smartphone_EN As Boolean
        Public DRA_Site As Integer
        Public Accessory_Count As Integer
        Public Accessory() As Str_Accessory
        Public RF_But1_Index() As Integer
        Public RF_But2_Index() As Integer
        Public RF_But3_Index() As Integer
        Public RF_But4_Index() As Integer
        Public RF_But5_Index() As Integer
        Public RF_Temperature_Index() As Integer
    End Structure


    ''' <summary>
    ''' Top level of the tree: one network holding Groups_Count groups in Groups, the same
    ''' count-plus-array pattern that the group and category structures use.
    ''' </summary>
    Structure Str_GZ
        Public Groups_Count As Integer
        Public Groups() As Str_GZ_Groups
        Public Name As String
        Public IP_Distante As String
        Public Flags As Integer
        Public EnrgeyType1 As Integer
        Public EnrgeyType2 As Integer
    End Structure

    Public GZ_Modified As Integer

    ''' <summary>
    ''' CALENDAR_MAX_WEEK equals the number of weeks in the grids (indices 0 to 158 give 159 weeks),
    ''' not the last index; 159 is also 3 times 53, matching CALENDAR_MAX_YEAR.
    ''' </summary>
    Public Const CALENDAR_MAX_YEAR As Integer = 3
    Public Const CALENDAR_MAX_WEEK As Integer = 159

    Public Calendar_DateDébut As DateTime
    Public Calendar_DateLastAction As DateTime
    Public Calendar_DateNow As DateTime
    Public Calendar_DateModification As DateTime
    Public Calendar_Name As String
    Public Calendar_WeekInProgress As Integer
    Public Calendar_WeekEnd As Integer
    Public Calendar_WeekSel As Integer
    Public Calendar_Modified As Boolean
    Public Calendar_Params As Byte
    Public Calendar_Work_Start As Integer
    Public Calendar_Work_End As Integer
    Public Calendar_Work_Week As Byte

    ''' <summary>
    ''' The value 1 fits the low bit of the Byte fields Calendar_Params and
    ''' Str_Calendar_infos.params.
    ''' </summary>
    Public Const Calendar_Params_Repeat_last_Week As Integer = 1

    Structure Str_Calendar_infos
        Public Path As String
        Public Name As String
        Public Date_Début As DateTime
        Public Date_LastAction As DateTime
        Public params As Byte
    End Structure


    ''' <summary>
    ''' Count tracks the entries of Calendar_Infos, which stays Nothing until sized.
    ''' </summary>
    Structure Str_CalendrierGroup
        Public Count As Integer
        Public Path As String
        Public Name As String
        Public Calendar_Infos() As Str_Calendar_infos
    End Structure

    Public ThisDay_JS As Integer
    Public ThisDay_QH As Integer

    Public Calendar_Groups() As Str_CalendrierGroup
    Public Calendar_Groups_Count As Integer = 0
    ''' <summary>
    ''' Same shape as Calendar, 159 weeks by 7 days by 96 quarter hours (24 × 4), one Byte each: 159
    ''' × 7 × 96 = 106,848 bytes; with its own dates below, it is kept apart from the grid being
    ''' edited.
    ''' </summary>
    Public Calendar_Send(158, 6, 95) As Byte
    Public Calendar_Holidays_FileName As String
    Public Calendar_Send_DateDébut As DateTime
    Public Calendar_Send_DateLastAction As DateTime
    Public Calendar_Send_DateNow As DateTime
    Public Calendar_Send_DateModification As DateTime
    Public Calendar_Send_WeekInProgress As Integer
    Public Calendar_Send_WeekEnd As Integer
    Public Req_Rebuild_TV_conso As Boolean

    ''' <summary>
    ''' 3660 days times 24 hours gives 87,840, the hour limit below and the number of entries in
    ''' Consos_Watt.
    ''' </summary>
    Public Const Conso_Watt_Max_Days As Integer = 3660
    Public Const Conso_Watt_Max_Hours As Integer = 87840

    ''' <summary>
    ''' Two energy series with four quarter-hour values each plus an hourly flag byte, the layout of
    ''' Str_Energy but with one Double per quarter instead of three Integers.
    ''' </summary>
    Public Structure Str_CalConso
        Public NRJ1_00 As Double
        Public NRJ1_15 As Double
        Public NRJ1_30 As Double
        Public NRJ1_45 As Double
        Public NRJ2_00 As Double
        Public NRJ2_15 As Double
        Public NRJ2_30 As Double
        Public NRJ2_45 As Double
        Public Flag_Hour As Byte
    End Structure
    ''' <summary>
    ''' Index 87839 is the last, so the array has 87,840 entries, one Str_CalConso for each hour of
    ''' the 3660 days.
    ''' </summary>
    Public Consos_Watt(87839) As Str_CalConso

    Public Consos_Offset_Hour As Integer
    Public Consos_Date_23h As Date


    '-----------------------------------------------------------
    ' Compare zone windws
    '-----------------------------------------------------------
    Public Compare_Win_Count As Integer
    Public Conso_GZ_Delta_Index As Integer
    Public Conso_GZ_Index As Integer

    '------------------------------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------------
    'Objet Str_categorie : Gestion des catégories associées au prises
    '------------------------------------------------------------------------------------------------------------------------
    Structure Str_Categorie3
        ''' <summary>
        ''' Three-level category tree; each level keeps its own count beside an array that is
        ''' Nothing until sized, plus a Checked flag per node.
        ''' </summary>
        Dim Cat3_Name As String
        Dim Cat3_Checked As Boolean
    End Structure

    Structure Str_Categorie2
        Dim Cat2_Name As String
        Dim Cat2_Checked As Boolean
        Dim Cat3_Count As Integer
        Dim Cat3() As Str_Categorie3
    End Structure

    Structure Str_Categorie
        Dim Cat1_Name As String
        Dim Cat1_Checked As Boolean
        Dim Cat2_Count As Integer
        Dim Cat2() As Str_Categorie2
    End Structure

    Public Categories() As Str_Categorie
    Public Categories_count As Integer = 0
    Public Categories_NoDef_Checked As Boolean = True

    Public TV_Categories_Event As Boolean

    Public TV_Categories_DblClick_cnt As Integer = 0



    '------------------------------------------------------------------------------------------------------------------------
    'Objet Str_priz : Gestion des prises fonctionalité 
    'Objet Str_GZ_user : Gestion des prises par utilisateur
    'Objet Str_GestSchedule : Gestion des plages horaires
    '------------------------------------------------------------------------------------------------------------------------

    Public Structure Str_priz
        ''' <summary>
        ''' One plug record. Its Conso, Conso_Count, Conso_Last_GZDate and Conso_Status fields have
        ''' the same names and types as in Str_Consos, and like the group structure it holds arrays
        ''' (Calendar_Update, Conso) that copies of the record share.
        ''' </summary>
        Public MAC As UInt64
        Public Unic_ID As UInt32
        Public Type As Integer
        Public ID_Firmware As String
        Public Hi_Firmware As Byte
        Public Lo_Firmware As Byte
        Public Name As String
        Public Location_Index As Integer
        Public Calendar_Group As String
        Public Calendar_Name As String
        Public Calendar_Params As Byte
        Public Category1 As String
        Public Category2 As String
        Public Category3 As String
        Public Category4 As String
        Public Category5 As String
        Public Report_Time1_Default As Boolean
        Public Report_Time1 As Integer
        Public Report_Time2_Default As Boolean
        Public Report_Time2 As Integer
        Public Param1 As Integer
        Public Triphase_Coil_Type As Byte
        Public Triphase_Phase_Mode As Byte
        Public GZ_Mode As Byte
        Public Param_Mode As Long
        Public Default_Status As Integer
        Public RepeaterRF1_ind As Integer
        Public RepeaterRF2_ind As Integer
        Public Str_Free1 As String
        ''' <summary>
        ''' Each Require_* flag starts False in a new record, as every Boolean field does.
        ''' </summary>
        Public Require_Upload_Cfg As Boolean
        Public Require_Upload_CfgExt As Boolean
        Public Require_Memory_Clear As Boolean
        Public Require_Upload_Calendar As Boolean
        Public Require_Upload_InfoGZ As Boolean
        Public Require_New_Firmware As Boolean
        Public Calendar_Start_Date As Long
        Public Calendar_LastAction_Date As Long
        Public Calendar_Update() As Boolean
        Public Conso_Last_GZDate As Integer
        Public Conso_Count As Integer
        Public Conso() As Str_Energy
        Public Conso_Status As Integer
        Public Conso_Alerte_kWh As Double
        Public Conso_Alerte_En As Boolean
        Public Conso_Alerte_Present As Boolean
        Public Conso_Filter_Match As Boolean
        Public Order_Num As Byte
        Public Accessory_Temperature_MAC As UInt64
        Public Accessory_Temperature_Hysteresis As Byte
        ''' <summary>
        ''' The Int16 thresholds can hold negative values, while the Byte hysteresis and config
        ''' fields range only from 0 to 255.
        ''' </summary>
        Public Accessory_Temperature_Seuil_Haut As Int16
        Public Accessory_Temperature_Seuil_Bas As Int16
        Public Accessory_Temperature_Config_Seuil_Haut As Byte
        Public Accessory_Temperature_Config_Seuil_Bas As Byte
        Public Accessory_Button1_MAC As UInt64
        Public Accessory_Button2_MAC As UInt64
        Public Accessory_Button3_MAC As UInt64
        Public Accessory_Button4_MAC As UInt64
        Public Accessory_Button5_MAC As UInt64
        Public Accessory_Button_Config As Byte
    End Structure

    ''' <summary>
    ''' RGZ is Nothing until sized; RGZ_Count starts at 0, so loops up to RGZ_Count - 1 never index
    ''' it while it is empty.
    ''' </summary>
    Public RGZ_Count As Integer = 0
    Public RGZ() As Str_GZ
    ''' <summary>
    ''' Each selection starts at -1, outside any array index, so code must check for -1 before using
    ''' one as an index.
    ''' </summary>
    Public ResGZ_sel As Integer = -1
    Public GroupGZ_sel As Integer = -1
    Public GZ_sel As Integer = -1
    Public LocGZ_Sel As Integer = -1

    ''' <summary>
    ''' A second set of selection indices, separate from the ones above, so the two selections
    ''' change independently.
    ''' </summary>
    Public ResGZConso_sel As Integer = -1
    Public GroupGZConso_sel As Integer = -1
    Public LocGZConso_Sel As Integer = -1
    Public GZConso_sel As Integer = -1

    Public GroupCal_sel As Integer = -1
    Public Cal_sel As Integer = -1

    Public User_Selected As Integer = -1
    Public Nb_Jours_fériés As Integer = 0
    Public Nb_Users As Integer = 0
    Public Users() As Str_User
    Public Jours_Feriés() As Long
    ''' <summary>
    ''' Seven entries, 0 to 6, one per day, matching the second dimension of Calendar.
    ''' </summary>
    Public Cal_WeekDayFérié(6) As Boolean
    Public User_Loged As String = ""


    ''' <summary>
    ''' Indexed as (week, day, quarter hour): Calendar(0, 0, 0) is the first quarter hour of day 0
    ''' of week 0 and Calendar(158, 6, 95) the last quarter hour of week 158.
    ''' </summary>
    Public Calendar(158, 6, 95) As Byte

    '------------------------------------------------------------------------------------------------------------------------
    'Objet Str_ConsoVal : Valeur periodique de la consommation (1/4 heure)
    'Objet Str_Consos : Stockages des mesures de consommation par prise
    '------------------------------------------------------------------------------------------------------------------------

    Public Const ENERGY_TYPE_FORWARD_ACTIVE As Byte = 0
    ''' <summary>
    ''' Energy types 0 to 4 are sequential codes; ENERGY_TYPE_NONE is &amp;HFF, 255, the largest
    ''' Byte.
    ''' </summary>
    Public Const ENERGY_TYPE_REVERSE_ACTIVE As Byte = 1
    Public Const ENERGY_TYPE_FORWARD_REACTIVE As Byte = 2
    Public Const ENERGY_TYPE_REVERSE_REACTIVE As Byte = 3
    Public Const ENERGY_TYPE_APPARENT As Byte = 4
    Public Const ENERGY_TYPE_NONE As Byte = &HFF

    ''' <summary>
    ''' Each hour carries two Str_ConsoValue blocks, each with its own Type byte, so the two series
    ''' can hold different energy types.
    ''' </summary>
    Public Structure Str_Energy
        Public Flags_Hour As Byte
        Public Energy1 As Str_ConsoValue
        Public Energy2 As Str_ConsoValue
    End Structure


    ''' <summary>
    ''' Consumption record keyed by MAC, with the same consumption fields as Str_priz, so readings
    ''' can be kept apart from a plug record.
    ''' </summary>
    Structure Str_Consos
        Public MAC As UInt64
        Public Type As Integer
        Public Conso_Last_GZDate As Integer
        Public Conso_Count As Integer
        Public Conso() As Str_Energy
        Public Conso_Status As Integer
    End Structure

    Public ConsosGZ_Count As Integer = 0
    Public ConsosGZ() As Str_Consos

    Public DATEVALID As Integer
    Public VISUDATE As Boolean
    Public ReseauDefautPile As Integer
    Public GroupeDefautPile As Integer
    Public saved_Conso_Date As Integer
    Public Conso_date_Last_Donwload As Long
    Public AfficherInfoClicCal As Boolean = True


    Public PMAJLOGX As Integer = 897
    Public PMAJLOGY As Integer = 0
    Public PATNCALX As Integer = 111
    Public PATNCALY As Integer = 0
    Public PATNCONSX As Integer = 222
    Public PATNCONSY As Integer = 0
    Public PATNSYNCX As Integer = 00
    Public PATNSYNCY As Integer = 0

    Public Structure Str_Firmware
        Dim Name As String
        Dim Version As String
    End Structure

    ''' <summary>
    ''' Firmware stays Nothing until sized, while Firmware_Count starts at 0.
    ''' </summary>
    Public Firmware() As Str_Firmware
    Public Firmware_Count As Integer = 0

    Public Firmware_Update_Status As Integer = 0
    Public MGZ_Update_Status As Integer = 0
    Public Firmware_Update_Message As Boolean = False
    Public PMAJFIRMX As Integer = 786
    Public PMAJFIRMY As Integer = 0

    ''' <summary>
    ''' FromArgb with three arguments gives fully opaque colors (alpha 255).
    ''' </summary>
    Public gris As Color = Color.FromArgb(112, 112, 112)
    Public grisclair As Color = Color.FromArgb(40, 40, 40)
    Public bleu As Color = Color.FromArgb(61, 69, 102)
    Public vert As Color = Color.FromArgb(169, 212, 45)

    Public Theme_path As String = ""
End Module
