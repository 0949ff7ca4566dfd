Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel_MAJFIRM As System.Windows.Forms.Panel
    Friend WithEvents Panel_TNCONS As System.Windows.Forms.Panel
    Friend WithEvents Panel_TNSYNC As System.Windows.Forms.Panel
    Friend WithEvents Panel_TNCAL As System.Windows.Forms.Panel
    Friend WithEvents Panel_MAJLOG As System.Windows.Forms.Panel
    Friend WithEvents Panel_HandleBoxLATNCons As System.Windows.Forms.Panel
    Friend WithEvents Panel_HandleBoxLATNSync As System.Windows.Forms.Panel
    Friend WithEvents Panel_HandleBoxLATNCal As System.Windows.Forms.Panel
    Friend WithEvents Pic_HandleBoxLMAJLog As System.Windows.Forms.Panel
    Friend WithEvents Panel_HandleBoxLMAJFirm As System.Windows.Forms.Panel
    Friend WithEvents L_MAJF As System.Windows.Forms.Label
    Friend WithEvents L_ATNCONS As System.Windows.Forms.Label
    Friend WithEvents L_ATNSYNC As System.Windows.Forms.Label
    Friend WithEvents L_ATNCAL As System.Windows.Forms.Label
    Friend WithEvents L_MAJL As System.Windows.Forms.Label
    Friend WithEvents Panel_Image_MAJ_Firm As System.Windows.Forms.Panel
    Friend WithEvents Panel_Image_Status_Conso As System.Windows.Forms.Panel
    Friend WithEvents Panel_Image_Status_Synchro As System.Windows.Forms.Panel
    Friend WithEvents Panel_Image_Status_Cal As System.Windows.Forms.Panel
    Friend WithEvents Panel_Image_MAJ_Soft As System.Windows.Forms.Panel
    Friend WithEvents Pic_Newsmonitoring As System.Windows.Forms.PictureBox
    Friend WithEvents Panel_Doc_App_Esc_Pnl As System.Windows.Forms.Panel
    Friend WithEvents L_demarrage_rapide As System.Windows.Forms.Label
    Friend WithEvents Panel_Adresse_Mac As System.Windows.Forms.Panel
    Friend WithEvents Timer_Update As System.Windows.Forms.Timer
    Friend WithEvents Check_GZ_HS As System.Windows.Forms.CheckBox
    Friend WithEvents Panel_Bug As System.Windows.Forms.Panel
    Friend WithEvents Panel_QS As System.Windows.Forms.Panel
    Friend WithEvents Pic_BQS As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Bug As System.Windows.Forms.PictureBox
    Friend WithEvents L_rapporter_un_bug As System.Windows.Forms.Label
    Friend WithEvents Panel_Trait_Base_Doc As System.Windows.Forms.Panel
    Friend WithEvents But_Login_i_info As System.Windows.Forms.Button
    Friend WithEvents Panel_Ame As System.Windows.Forms.Panel
    Friend WithEvents L_suggerer_une_amelioration As System.Windows.Forms.Label
    Friend WithEvents Pic_Amelioration As System.Windows.Forms.PictureBox
    Friend WithEvents But_MGZPlus As System.Windows.Forms.Button
    Friend WithEvents But_Res_Prefs_group_menu As System.Windows.Forms.Button
    Friend WithEvents L_VFirmw As System.Windows.Forms.Label
    Friend WithEvents Panel_USB_Collect As System.Windows.Forms.Panel
    Friend WithEvents Panel_Tab_Accessory As System.Windows.Forms.Panel
    Friend WithEvents L_TabAccessory As System.Windows.Forms.Label
End Class
