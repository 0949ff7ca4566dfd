' Declares the fields of one part of a designer-generated Form subclass: the Windows Forms
' controls behind four TabPage fields and their panels, tree, calendars, buttons and labels,
' followed by private state for calendar editing, consumption drawing and a set of movable panels.
' Every control field is declared WithEvents, so any method of the class with a matching Handles
' clause is attached to the control's events whenever the field is assigned, and detached from the
' control it held before. Until code of the class assigns them, Boolean fields read False, Integer
' and Double fields 0, Point fields Point.Empty, and Bitmap and String fields Nothing.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing until assigned; an IContainer gathers components so that disposing the container
    ''' disposes each component it holds.
    ''' </summary>
    Private components As System.ComponentModel.IContainer 'Pour le designer

    ''' <summary>
    ''' Assigning a new object to a WithEvents field moves every Handles-bound handler from the old
    ''' control to the new one, so replacing a control here keeps its handlers working.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TP_Accueil As System.Windows.Forms.TabPage
    Friend WithEvents TP_Reseau As System.Windows.Forms.TabPage
    Friend WithEvents TP_Calendrier As System.Windows.Forms.TabPage
    Friend WithEvents TP_Conso As System.Windows.Forms.TabPage
    Friend WithEvents Panel_GZ_Buttons As System.Windows.Forms.Panel
    Friend WithEvents TV_Reseau As System.Windows.Forms.TreeView

    Friend WithEvents But_Add_Reseau As System.Windows.Forms.Button
    Friend WithEvents Panel_GZ_Group_Properties As System.Windows.Forms.Panel
    Friend WithEvents L_Title_Group As System.Windows.Forms.Label
    Friend WithEvents But_Add_GZ_Group As System.Windows.Forms.Button
    Friend WithEvents Panel_GZ_Properties As System.Windows.Forms.Panel
    Friend WithEvents L_Port As System.Windows.Forms.Label
    Friend WithEvents L_IP_Addr As System.Windows.Forms.Label
    Friend WithEvents L_GroupName As System.Windows.Forms.Label
    Friend WithEvents T_GroupName As System.Windows.Forms.TextBox
    Friend WithEvents But_Add_Priz As System.Windows.Forms.Button
    Friend WithEvents Pic_Group As System.Windows.Forms.PictureBox
    Friend WithEvents CB_GZ_Cat1 As System.Windows.Forms.ComboBox
    Friend WithEvents L_GZ_Cat1 As System.Windows.Forms.Label
    Friend WithEvents L_GZ_PrizType As System.Windows.Forms.Label
    Friend WithEvents L_GZ_Name As System.Windows.Forms.Label
    Friend WithEvents T_GZ_Name As System.Windows.Forms.TextBox
    Friend WithEvents Pic_Type_GZ As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' An ImageList holds its images by index and key, so any index used against it must stay
    ''' within the number of images it contains.
    ''' </summary>
    Friend WithEvents ImageList_Picto16x16 As System.Windows.Forms.ImageList
    Friend WithEvents L_Login As System.Windows.Forms.Label
    Friend WithEvents Panel_Week_Edit As System.Windows.Forms.Panel
    Friend WithEvents Panel_Calendar As System.Windows.Forms.Panel
    Friend WithEvents Pic_Calendar As System.Windows.Forms.PictureBox
    Friend WithEvents Panel_Cal_Week_Tittle As System.Windows.Forms.Panel
    ''' <summary>
    ''' The day labels come as two sets of seven, L_WD_1 to L_WD_7 and L_Cal_J1 to L_Cal_J7,
    ''' declared out of order; the number in the name, not the declaration order, identifies each
    ''' one.
    ''' </summary>
    Friend WithEvents L_WD_7 As System.Windows.Forms.Label
    Friend WithEvents L_Cal_J7 As System.Windows.Forms.Label
    Friend WithEvents L_WD_5 As System.Windows.Forms.Label
    Friend WithEvents L_WD_6 As System.Windows.Forms.Label
    Friend WithEvents L_Cal_J5 As System.Windows.Forms.Label
    Friend WithEvents L_Cal_J6 As System.Windows.Forms.Label
    Friend WithEvents L_WD_3 As System.Windows.Forms.Label
    Friend WithEvents L_WD_4 As System.Windows.Forms.Label
    Friend WithEvents L_Cal_J3 As System.Windows.Forms.Label
    Friend WithEvents L_Cal_J4 As System.Windows.Forms.Label
    Friend WithEvents L_WD_1 As System.Windows.Forms.Label
    Friend WithEvents L_WD_2 As System.Windows.Forms.Label
    Friend WithEvents L_Cal_J1 As System.Windows.Forms.Label
    Friend WithEvents L_Cal_J2 As System.Windows.Forms.Label
    Friend WithEvents Pic_Centre_Cal As System.Windows.Forms.PictureBox
    Friend WithEvents Panel_GZ_Reseau_Properties As System.Windows.Forms.Panel
    Friend WithEvents Pic_Reseau As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Four TextBoxes numbered 1 to 4 and declared out of order; each box holds its own Text, so
    ''' the numeral in the name is what tells them apart.
    ''' </summary>
    Friend WithEvents T_IP_Dist2 As System.Windows.Forms.TextBox
    Friend WithEvents T_IP_Dist1 As System.Windows.Forms.TextBox
    Friend WithEvents T_IP_Dist3 As System.Windows.Forms.TextBox
    Friend WithEvents T_IP_Dist4 As System.Windows.Forms.TextBox
    Friend WithEvents L_IP_Addr_Dist As System.Windows.Forms.Label
    Friend WithEvents L_Title_Reseau As System.Windows.Forms.Label
    Friend WithEvents Panel_But_AddCal_AddGroupCal As System.Windows.Forms.Panel
    Friend WithEvents L_Cal_Date_End_Max As System.Windows.Forms.Label
    Friend WithEvents L_Cal_Date_Debut As System.Windows.Forms.Label
    Friend WithEvents But_Actions_Week As System.Windows.Forms.Button
    Friend WithEvents L_Calendar_Date_End As System.Windows.Forms.Label
    Friend WithEvents L_Calendar_Date_start As System.Windows.Forms.Label
    Friend WithEvents L_WeekofYear As System.Windows.Forms.Label
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so its handler can touch these
    ''' controls without Invoke; it raises nothing until it is enabled or started.
    ''' </summary>
    Friend WithEvents Timer_CalendarRepeat As System.Windows.Forms.Timer
    Friend WithEvents L_Calendar_Last_Modif As System.Windows.Forms.Label
    Friend WithEvents AjouterUneSelviVikEsclaveToolStripMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupprimerLaSelviVikToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents Panel_Zone_Login As System.Windows.Forms.Panel
    Friend WithEvents Panel_Login_Drapeaux As System.Windows.Forms.Panel
    Friend WithEvents But_Actions_Calendar_Del As System.Windows.Forms.Button
    Friend WithEvents Panel_Annul_Click_Droit_Cal As System.Windows.Forms.Panel
    Friend WithEvents Pic_Silhouette As System.Windows.Forms.PictureBox
    Friend WithEvents Panel_SepConsoSync As System.Windows.Forms.Panel
    Friend WithEvents But_Import_Res_Usb_Collect As System.Windows.Forms.Button
    Friend WithEvents But_Export_Res_Usb_Collect As System.Windows.Forms.Button
    Friend WithEvents Panel_BoxComparateur As System.Windows.Forms.Panel
    Friend WithEvents Pic_HandleBoxComparateur As System.Windows.Forms.PictureBox
    Friend WithEvents L_DTP_Conso_Day2 As System.Windows.Forms.Label
    Friend WithEvents Panel_BoxReleveConso As System.Windows.Forms.Panel
    Friend WithEvents Pic_HandleBoxReleveConso As System.Windows.Forms.PictureBox
    Friend WithEvents Panel_BoxLSiteWeb As System.Windows.Forms.Panel
    Friend WithEvents Pic_HandleBoxLSiteWeb As System.Windows.Forms.PictureBox
    Friend WithEvents Panel_BoxDocNotice As System.Windows.Forms.Panel
    Friend WithEvents Pic_HandleBoxDocNotice As System.Windows.Forms.PictureBox
    Friend WithEvents L_ConsoRecupWidget As System.Windows.Forms.Label
    Friend WithEvents Pic_i As System.Windows.Forms.PictureBox
    Friend WithEvents L_NoticeAcc As System.Windows.Forms.Label
    Friend WithEvents L_SiteAcc As System.Windows.Forms.Label
    Friend WithEvents L_TxtStatutGZ As System.Windows.Forms.Label
    Friend WithEvents L_Txtversion1 As System.Windows.Forms.Label
    Friend WithEvents Pic_Bversion As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Two MonthCalendar controls are declared, each with its own selection, so a date picked in
    ''' one does not change the other.
    ''' </summary>
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents Panel_Month_Calendar As System.Windows.Forms.Panel
    Friend WithEvents Panel_Cal_Conso As System.Windows.Forms.Panel
    Friend WithEvents MonthCalendar2 As System.Windows.Forms.MonthCalendar
    Friend WithEvents Panel_Click_Droit_Res_Level3 As System.Windows.Forms.Panel
    Friend WithEvents Panel_Annul_Click_Droit_Reseau As System.Windows.Forms.Panel
    Friend WithEvents But_Aff_Prop_Mod As System.Windows.Forms.Button
    Friend WithEvents But_Sup_Localisation As System.Windows.Forms.Button
    Friend WithEvents But_Sync_Clef_USB As System.Windows.Forms.Button
    Friend WithEvents But_Sync_USB As System.Windows.Forms.Button
    Friend WithEvents But_Sync_Res As System.Windows.Forms.Button
    Friend WithEvents But_Sup_Groupe As System.Windows.Forms.Button
    Friend WithEvents But_Sup_Reseau As System.Windows.Forms.Button
    Friend WithEvents But_Sup_Module As System.Windows.Forms.Button
    Friend WithEvents But_Renommer As System.Windows.Forms.Button
    Friend WithEvents But_AssocierCalTVRes As System.Windows.Forms.Button
    Friend WithEvents Panel_Tab_Informations As System.Windows.Forms.Panel
    Friend WithEvents Panel_Tab_Relais As System.Windows.Forms.Panel
    Friend WithEvents Panel_Tab_Appairage As System.Windows.Forms.Panel

    ''' <summary>
    ''' Dim at class level declares Private fields, so this group, unlike the Friend fields above,
    ''' is reachable only from code inside Form1; WithEvents still applies.
    ''' </summary>
    Dim WithEvents L_Temp_Haut_degreC As System.Windows.Forms.Label
    Dim WithEvents Panel_RF_CT_Select As System.Windows.Forms.Panel
    Dim WithEvents L_infos_accessory As System.Windows.Forms.Label
    Dim WithEvents L_Temp_Basse_degreC As System.Windows.Forms.Label
    Dim WithEvents CB_RF_Temperature As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A FlowLayoutPanel positions its child controls itself, in the order they were added, so a
    ''' child's Location set by hand is overridden by the layout.
    ''' </summary>
    Dim WithEvents Panel_Accessory As System.Windows.Forms.FlowLayoutPanel
    Dim WithEvents Panel_RF_Buttons As System.Windows.Forms.Panel
    Dim WithEvents Panel_RF_Temperature As System.Windows.Forms.Panel
    Dim WithEvents Panel_RF_Temperature_Cfg As System.Windows.Forms.Panel
    Dim WithEvents But_RF_Temperature_add As System.Windows.Forms.Button

    Friend WithEvents L_But_Chg_PassWord As System.Windows.Forms.Label
    Friend WithEvents L_But_Chg_User As System.Windows.Forms.Label
    Friend WithEvents Pic_But_Add_User As System.Windows.Forms.PictureBox
    Friend WithEvents Panel_Config_Triphase As System.Windows.Forms.Panel

    ''' <summary>
    ''' Like the earlier Dim group, these fields are Private to Form1.
    ''' </summary>
    Dim WithEvents Panel_GZ_Triphase_Config_Cmd_Relay As System.Windows.Forms.Panel
    Dim WithEvents CB_GZ_Triphase_Config_Cmd_Relay As System.Windows.Forms.ComboBox
    Dim WithEvents Panel_GZ_Triphase_Config_Coil_Type As System.Windows.Forms.Panel
    Dim WithEvents CB_GZ_Triphase_Config_Coil_Type As System.Windows.Forms.ComboBox
    Dim WithEvents Panel_GZ_Triphase_Config_Titre As System.Windows.Forms.Panel
    ''' <summary>
    ''' Label1 is explicitly Private, with the same access as the Dim fields around it.
    ''' </summary>
    Private WithEvents Label1 As System.Windows.Forms.Label

    Dim WithEvents Panel_GZ_Triphase_Config_Phase As System.Windows.Forms.Panel
    Dim WithEvents CB_GZ_Triphase_Config_Phase As System.Windows.Forms.ComboBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents L_UnicID As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents L_Conso_Day2 As System.Windows.Forms.Label
    Friend WithEvents L_T_Total2 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents L_Conso_Day_Moy2 As System.Windows.Forms.Label
    Friend WithEvents L_T_Moy2 As System.Windows.Forms.Label
    Friend WithEvents P_Fly_Conso As System.Windows.Forms.Panel
    Friend WithEvents L_Fly1 As System.Windows.Forms.Label
    Friend WithEvents L_Fly2 As System.Windows.Forms.Label
    Friend WithEvents Pic_Fly_Conso As System.Windows.Forms.PictureBox
    Friend WithEvents L_Fly3 As System.Windows.Forms.Label
    Friend WithEvents L_Ech30J_50pc As System.Windows.Forms.Label
    Friend WithEvents L_Ech30J_100pc As System.Windows.Forms.Label
    Friend WithEvents L_Ech30J_unit As System.Windows.Forms.Label

    'Mutex pour garantir l'isolation des Threads

    'VAriables globales
    ''' <summary>
    ''' This flag is Public, so any code holding the form can change it. Like every Boolean field,
    ''' it starts False until assigned.
    ''' </summary>
    Public Reseau_Event_EN As Boolean

    'Variables pour les calendriers
    Private Calendar_Event_EN As Boolean
    ''' <summary>
    ''' A Bitmap holds unmanaged GDI+ memory, so replacing this field without disposing the previous
    ''' Bitmap leaves that memory held until the garbage collector finalizes it.
    ''' </summary>
    Private Calendar_Bitmap As Bitmap
    ''' <summary>
    ''' MouseButtons is a flags enumeration that defaults to None, and one value can combine several
    ''' buttons, such as Left and Right together.
    ''' </summary>
    Private Calendar_MouseDown As MouseButtons
    ''' <summary>
    ''' All four selection bounds start at 0, so before any selection is stored, start and end
    ''' coincide at week 0 and quarter 0; the fields alone do not force the start to be at or before
    ''' the end.
    ''' </summary>
    Private Calendar_Week_Start_Sel As Integer
    Private Calendar_Quart_Start_Sel As Integer
    Private Calendar_Week_End_Sel As Integer
    Private Calendar_Quart_End_Sel As Integer
    ''' <summary>
    ''' These Private flags read False until assigned, like the calendar and consumption flags
    ''' beside them.
    ''' </summary>
    Private DTP_Calendar_Event_EN As Boolean
    Private CB_Location_Event_EN As Boolean
    Private TV_Reseau_Deployement_Event_EN As Boolean


    'Variables pour les consos
    Private Conso_Event_EN As Boolean
    ''' <summary>
    ''' Three separate Bitmaps, each owning its own GDI+ memory, which has to be released on its
    ''' own.
    ''' </summary>
    Private Conso_Bitmap As Bitmap
    Private Conso_Watt_Bitmap As Bitmap
    Private Conso_40_Day_Bitmap As Bitmap


    ' Propriétés sup_conso 

    'Pour valeurs réelles

    Private CalEdit_MouseX As Integer
    ''' <summary>
    ''' Both coordinates start at 0, the top-left corner, until a mouse position is stored.
    ''' </summary>
    Private CalEdit_MouseY As Integer

    ''' <summary>
    ''' Const values are substituted at each use when compiling, so they cannot change at run time;
    ''' three columns of this width span 3 × 73 = 219 pixels.
    ''' </summary>
    Private Const Cal_ColW As Integer = 73  'Largeur de la colone d'une semaine
    ''' <summary>
    ''' Also a compile-time constant: changing it changes every expression that uses it.
    ''' </summary>
    Private Const Cal_HeadW As Integer = 48 'Hauteur des marquages de jours

    'VcoefGraph = (30.2-TxXmin)/Ytot
    'VcoefGraph doit permettre de situer la concommation en fonction de la hauteur
    'la hauteur minimale est la puissance maximale
    'la hauteur maximale doit etre Puissance maximale/60
    'VcoefGraph semaine = Vcoef
    'VcoefGraph mois = Vcoef*2


    Private Const MARGEAFF As Double = 1.1
    ''' <summary>
    ''' DayMax is a Double starting at 0.0; dividing by it while it is still 0 gives Infinity or NaN
    ''' rather than an exception, and multiplying it by MARGEAFF (1.1) turns 200 into 220.
    ''' </summary>
    Private DayMax As Double

    ''' <summary>
    ''' Three Integers suffixed P1, P2 and P3, each starting at 0 and independent of the others.
    ''' </summary>
    Private lineY_prec_P1 As Integer
    Private lineY_prec_P2 As Integer
    Private lineY_prec_P3 As Integer

    'Variable to control the TV_Reseau Updating

    'Variables pour le positionnement de  la fenetre comparateur 2014-01-03
    Private MouseCurrentPosBoxComparateur As Point
    ''' <summary>
    ''' Point is a value type, so assigning one of these fields to a variable copies X and Y;
    ''' changing the copy leaves the field unchanged.
    ''' </summary>
    Private MouseNewPosBoxComparateur As Point
    Private formPosBoxComparateur As Point
    Private formNewPosBoxComparateur As Point

    'Variables pour le positionnement de  la fenetre releve conso
    Private MouseCurrentPosBoxReleveConso As Point
    ''' <summary>
    ''' A separate group of four Points, so position state stored for this box never overlaps that
    ''' of the other boxes.
    ''' </summary>
    Private MouseNewPosBoxReleveConso As Point
    Private formPosBoxReleveConso As Point
    Private formNewPosBoxReleveConso As Point
    'Variables pour le positionnement de  la fenetre

    Private MouseCurrentPosBoxDocNotice As Point
    ''' <summary>
    ''' Another independent group of four Points, each starting at (0, 0).
    ''' </summary>
    Private MouseNewPosBoxDocNotice As Point
    Private formPosBoxDocNotice As Point
    Private formNewPosBoxDocNotice As Point
    'Variables pour le positionnement de  la fenetre

    Private MouseCurrentPosBoxLSiteWeb As Point
    ''' <summary>
    ''' Same layout as the groups above, with its own four Points.
    ''' </summary>
    Private MouseNewPosBoxLSiteWeb As Point
    Private formPosBoxLSiteWeb As Point
    Private formNewPosBoxLSiteWeb As Point

    ''' <summary>
    ''' Nothing until assigned, so calling a String method on it before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Private NomCourant As String    'used to store variable during edition process
    ''' <summary>
    ''' Starts at 0 until a value is stored.
    ''' </summary>
    Private Cal_DDay As Integer    'used to save the weekday key shortcut

    ''' <summary>
    ''' As an Integer, it holds far more minutes than one week needs: seven days are 7 × 1440 =
    ''' 10080 minutes.
    ''' </summary>
    Private Cal_Current_Min As Integer    'minutes écoulées depuis le début du calendrier en cours du Greenzone

    'param ascenseur message update 
    ' 2014-05-21 Gestion de l'affichage de la fénètre de selection MAJ FIRMWARE
    'Variables pour le positionnement de  la fenetre
    Private MouseCurrentPosPMAJFIRM As Point
    ''' <summary>
    ''' Each of the following groups keeps its own four Points, all starting at (0, 0).
    ''' </summary>
    Private MouseNewPosPMAJFIRM As Point
    Private formPosPMAJFIRM As Point
    Private formNewPosPMAJFIRM As Point
    'Variables pour le positionnement de  la fenetre
    Private MouseCurrentPosPMAJLOG As Point
    ''' <summary>
    ''' Independent of the group above; copying a Point out of it copies the value, not a reference.
    ''' </summary>
    Private MouseNewPosPMAJLOG As Point
    Private formPosPMAJLOG As Point
    Private formNewPosPMAJLOG As Point
    'Variables pour le positionnement de  la fenetre
    Private MouseCurrentPosPATNCAL As Point
    ''' <summary>
    ''' Same four-Point layout, with state separate from every other group.
    ''' </summary>
    Private MouseNewPosPATNCAL As Point
    Private formPosPATNCAL As Point
    Private formNewPosPATNCAL As Point
    'Variables pour le positionnement de  la fenetre
    Private MouseCurrentPosPATNSYNC As Point
    ''' <summary>
    ''' Its own four Points, each read as (0, 0) until assigned.
    ''' </summary>
    Private MouseNewPosPATNSYNC As Point
    Private formPosPATNSYNC As Point
    Private formNewPosPATNSYNC As Point
    'Variables pour le positionnement de  la fenetre
    Private MouseCurrentPosPATNCONS As Point
    ''' <summary>
    ''' The last group of four Points; like the others, it shares no state with any other group.
    ''' </summary>
    Private MouseNewPosPATNCONS As Point
    Private formPosPATNCONS As Point
    Private formNewPosPATNCONS As Point

End Class
