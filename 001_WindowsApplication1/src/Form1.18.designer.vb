Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel_Tab_Parametres As System.Windows.Forms.Panel
    Friend WithEvents Panel_Info_Group As System.Windows.Forms.Panel
    Friend WithEvents Pic_Infos As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Params As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Appair As System.Windows.Forms.PictureBox
    Friend WithEvents L_TxtalerteConso As System.Windows.Forms.Label
    Friend WithEvents L_Commentaire_Genere_Seuil_Alerte As System.Windows.Forms.Label
    Friend WithEvents Panel_CachemisereCat As System.Windows.Forms.Panel
    Friend WithEvents Panel_CacheMisereCat2 As System.Windows.Forms.Panel
    Friend WithEvents Panel_IP_Dist As System.Windows.Forms.Panel
    Friend WithEvents L_TabInformations As System.Windows.Forms.Label
    Friend WithEvents L_TabAppairage As System.Windows.Forms.Label
    Friend WithEvents L_TabParam As System.Windows.Forms.Label
    Friend WithEvents But_ClosePanelClicDroitReseaux As System.Windows.Forms.Button
    Friend WithEvents But_CloseOptions As System.Windows.Forms.Button
    Friend WithEvents Pic_Rect_Separateur_NoirTV1 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Rect_Separateur_NoirTV5 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Rect_Separateur_NoirTV4 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Rect_Separateur_Noir_TV3 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Rect_Separateur_Noir_TV2 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Rect_Separateur_Noir_Cal4 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Rect_Separateur_Noir_Cal1 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Rect_Separateur_Noir_Cal2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel_Versionning As System.Windows.Forms.Panel
    Friend WithEvents Panel_Installez As System.Windows.Forms.Panel
    Friend WithEvents Panel_Depannez As System.Windows.Forms.Panel
    Friend WithEvents Panel_Achetez As System.Windows.Forms.Panel
    Friend WithEvents Panel_Utilisez As System.Windows.Forms.Panel
    Friend WithEvents Panel_Decouvrez As System.Windows.Forms.Panel
    Friend WithEvents L_TxtVersion As System.Windows.Forms.Label
    Friend WithEvents L_TxtInstallez As System.Windows.Forms.Label
    Friend WithEvents L_TxtDepannez As System.Windows.Forms.Label
    Friend WithEvents L_TxtAchetez As System.Windows.Forms.Label
    Friend WithEvents L_TxtUtilisez As System.Windows.Forms.Label
    Friend WithEvents L_TxtDecouvrez As System.Windows.Forms.Label
    Friend WithEvents Panel_Base_Doc As System.Windows.Forms.Panel
    Friend WithEvents Pic_Box30 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Doc As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Balance As System.Windows.Forms.PictureBox
    Friend WithEvents Panel_Bandeau_Param As System.Windows.Forms.Panel
    Friend WithEvents Panel_TabParamConso As System.Windows.Forms.Panel
    Friend WithEvents L_TxtPanelTabParamConso As System.Windows.Forms.Label
End Class
