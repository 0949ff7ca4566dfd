Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents L_Cal_Date_modif As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents But_Actions_Calendar As System.Windows.Forms.Button
    Friend WithEvents But_location_List As System.Windows.Forms.Button
    Friend WithEvents L_GZ_Localisation As System.Windows.Forms.Label
    Friend WithEvents CB_Location As System.Windows.Forms.ComboBox
    Friend WithEvents TV_Calendriers As System.Windows.Forms.TreeView
    Friend WithEvents But_Sel_Calendar As System.Windows.Forms.Button
    Friend WithEvents DTP_Calendar As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel_Titre_Mois_Cal As System.Windows.Forms.Panel
    Friend WithEvents Panel_Classement_TV As System.Windows.Forms.Panel
    Friend WithEvents Panel_TabCtrl As System.Windows.Forms.Panel
    Friend WithEvents Pic_Tab_Accueil As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Tab_Conso As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Tab_Calendrier As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Tab_Reseau As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Tab_Aide As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Tab_Prefs As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_LogoMySelviVik As System.Windows.Forms.PictureBox
    Friend WithEvents TP_Prefs As System.Windows.Forms.TabPage
    Friend WithEvents TP_Aide As System.Windows.Forms.TabPage
    Friend WithEvents Pic_Status_GZ_Config As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Status_GZ_Calendar As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Status_GZ_Conso As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Status_GZ_Update As System.Windows.Forms.PictureBox
    Friend WithEvents L_Version As System.Windows.Forms.Label
    Friend WithEvents L_Title_Name As System.Windows.Forms.Label
    Friend WithEvents Pic_Home_But_Ok As System.Windows.Forms.PictureBox
    Friend WithEvents L_PassWord As System.Windows.Forms.Label
    Friend WithEvents L_But_Loose_PassWord As System.Windows.Forms.Label
    Friend WithEvents Menu_Actions_Calendar As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Actions_Calendar_Add_Group As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Actions_Calendar_Del_Group As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Actions_Calendar_Add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Actions_Calendar_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Actions_Calendar_Del1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Actions_Calendar_Edit As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Actions_Cal_Edit_Week_Run As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Actions_Cal_Edit_End_Action As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Actions_Cal_Edit_End As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Actions_Cal_Edit_Duplicate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Actions_Cal_Edit_Week_Start As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer_1mn As System.Windows.Forms.Timer
    Friend WithEvents L_Info_GZ As System.Windows.Forms.Label
    Friend WithEvents L_Cal_Date_last_Event As System.Windows.Forms.Label
    Friend WithEvents L_Calendar_Date_Last_Action As System.Windows.Forms.Label
    Friend WithEvents L_ExpirationLeft As System.Windows.Forms.Label

End Class
