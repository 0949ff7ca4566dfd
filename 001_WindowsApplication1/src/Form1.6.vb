Imports System.IO.Path
Imports System.IO.File
Imports System.IO.Directory
Imports System.IO.Ports
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Globale"

    ''' <summary>
    ''' If every save succeeds, the form closes. If one fails, Yes closes anyway and No cancels the
    ''' close. The data lock is released only when the form actually closes.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '' Sauvegarde avant fermeture
        If Save_Before_Close() Then
            ' These flags are set True only at the end of Form1_Load. Clearing them here stops the
            ' tree's event handlers from acting while the form closes.
            Reseau_Event_EN = False
            TV_Reseau_Deployement_Event_EN = False
            Unlock_Datas()
        Else
            Select Case MsgBox(LG_Err_Save_Files(LG_Sel), MsgBoxStyle.Critical Or MsgBoxStyle.YesNo)
                Case MsgBoxResult.No
                    ' The form stays open and the data stays locked, so the user can correct the
                    ' problem and close again.
                    e.Cancel = True
                Case MsgBoxResult.Yes
                    Reseau_Event_EN = False
                    TV_Reseau_Deployement_Event_EN = False
                    Unlock_Datas()
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Every save is attempted even after one fails, and the result is False if any of them fails.
    ''' Save_Config_Form returns nothing that is checked, so it never affects the result.
    ''' </summary>
    Function Save_Before_Close() As Boolean
        Dim Result_Save As Boolean = True

        '' Sauvegarder paramètres modifiés
        Save_Config_Form()

        If Save_Config_Reseaux() = False Then Result_Save = False

        If Save_Config_Prefs() = False Then Result_Save = False

        '' Sauvegarder Catégories
        If Save_Catégories() = False Then Result_Save = False

        '' Sauvegarder calendrier
        If (Calendar_Modified = True) Then
            ' A value of -1 means nothing is selected. Both indexes must be set before the
            ' calendar path can be read, otherwise an unsaved calendar edit is skipped.
            If (Cal_sel <> -1) Then
                If (GroupCal_sel <> -1) Then
                    If (Save_Calendrier(Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Path) = False) Then Result_Save = False
                End If
            End If
        End If

        Return Result_Save
    End Function

    ''' <summary>
    ''' The network tree alone decides whether Pic_Status_GZ_Update is enabled. The gateway status
    ''' is reset to Inconnu only when calendars exist but the network tree is empty.
    ''' </summary>
    Sub CheckIfNewInstall()
        '' Test si Nouvelle install
        If TV_Calendriers.Nodes.Count = 0 AndAlso TV_Reseau.Nodes.Count = 0 Then
            '' Nouvel install
            Panel_TNCAL.BackgroundImage = My.Resources.BM_O1
            L_ATNCAL.Text = LG_Cal_Nocal(LG_Sel)
            Panel_TNCONS.BackgroundImage = My.Resources.BM_O1
            L_ATNCONS.Text = LG_Nocons(LG_Sel)
            Panel_TNSYNC.BackgroundImage = My.Resources.BM_O1
            L_ATNSYNC.Text = LG_Nomodule(LG_Sel)
            Panel_MAJFIRM.BackgroundImage = My.Resources.BM_O1
            L_MAJF.Text = LG_Nomodule(LG_Sel)
            Pic_Status_GZ_Update.Enabled = False
        ElseIf TV_Calendriers.Nodes.Count = 0 Then
            Panel_TNCAL.BackgroundImage = My.Resources.BM_O1
            L_ATNCAL.Text = LG_Cal_Nocal(LG_Sel)
            Pic_Status_GZ_Update.Enabled = True
        ElseIf TV_Reseau.Nodes.Count = 0 Then
            Panel_TNSYNC.BackgroundImage = My.Resources.BM_O1
            L_ATNSYNC.Text = LG_Nomodule(LG_Sel)
            Panel_MAJFIRM.BackgroundImage = My.Resources.BM_O1
            L_MAJF.Text = LG_Nomodule(LG_Sel)
            Pic_Status_GZ_Update.Enabled = False
            Set_Picto_Etat(Pic_Status_GZ_Config, Etat_GZ.Inconnu)
        Else
            Pic_Status_GZ_Update.Enabled = True
        End If
        PopUpNewsMonitoring()
    End Sub

#End Region

    ''' <summary>
    ''' Steps are ordered: the data is locked before any file is read, the network is loaded before
    ''' plug order numbers are set, and the trees are built before the event flags are turned on.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ''Focus sur T_Login pour contrer action des molette sans action préalable sur Form
        Me.Focus()

        Dim i, j, k As Integer

        ' Kept False while the trees and combos are filled from code, then set True near the end
        ' of this method.
        Reseau_Event_EN = False

        UnlogUser(True)


        Me.Text = "MySelviVik" & " - " & Version1 & Version_Build
        Me.Focus()

        ''Restaure Config Form
        Load_Config_Form()

        '' Lock Datas
        If Block_Data() = False Then
            ' End stops the process at once. FormClosing never runs, so nothing is saved and
            ' Unlock_Datas is not called for a lock that was never taken.
            MsgBox(LG_AppLocked(LG_Sel), MsgBoxStyle.Critical)
            End
        End If

        Dim screens() As System.Windows.Forms.Screen
        screens = System.Windows.Forms.Screen.AllScreens

        ' Finds the screen that contains the saved position. The right and bottom edges are Bounds
        ' origin plus WorkingArea size. For example, a screen at X=1920 with width 1920 accepts
        ' Scr_X from 1920 to 3839.
        If screens.Length > 0 Then
            For i = 0 To screens.Length - 1
                If (Scr_X >= screens(i).Bounds.X) Then
                    If (Scr_X < (screens(i).Bounds.X + screens(i).WorkingArea.Width)) Then
                        If (Scr_Y >= screens(i).Bounds.Y) Then
                            If (Scr_Y < (screens(i).Bounds.Y + screens(i).WorkingArea.Height)) Then
                                Exit For
                            End If
                        End If
                    End If
                End If
            Next

            ' A For loop that ends without Exit For leaves i at screens.Length. A saved position
            ' that lies on no screen therefore moves to the first screen's top-left corner.
            If (i = screens.Length) Then
                Scr_X = screens(0).Bounds.X
                Scr_Y = screens(0).Bounds.Y
            End If

            Me.Left = Scr_X
            Me.Top = Scr_Y
        End If

        Calendar_Bitmap = New Bitmap(564, 577)
        Conso_Bitmap = New Bitmap(529, 401)
        Conso_Watt_Bitmap = New Bitmap(34, 401)
        Conso_40_Day_Bitmap = New Bitmap(529, 80)

        ''Init valeurs par défaut Item Form
        CB_TensionReseau.SelectedIndex = 7
        Num_CalExpirAvert.Value = 10

        ''Créer Liste Thèmes GZ
        Create_List_themes()

        ''Restaure Config Prefs
        Load_Config_Prefs()

        ''Gérer Langue
        Set_Langue()

        ''Date
        If (RGZ_params And 1) Then
            CB_Heure_été.Checked = False
        Else
            CB_Heure_été.Checked = True
        End If

        ''Init Valeur des slider Consos
        Pic_Home_But_Ok.Image = My.Resources.b_ok_Hiden
        Pic_Home_But_Ok.Enabled = False

        ''Restore la variable
        HScrollBar_Consos.Maximum = 3665 '' 3665 24 Février 2016 + 23 Heures
        ' The starting position sits 6 steps below Maximum.
        HScrollBar_Consos.Value = 3659


        ''Init Affichage Form
        Panel_Title.Visible = False
        Pic_Up_Bar_Left.Visible = False
        Pic_Up_Bar_Right.Visible = False

        Pic_Tab_Reseau.Visible = False
        TP_Reseau.Enabled = False

        Pic_Tab_Calendrier.Visible = False
        TP_Calendrier.Enabled = False

        Pic_Tab_Conso.Visible = False
        TP_Conso.Enabled = False

        Pic_Tab_Prefs.Visible = False
        TP_Prefs.Enabled = False

        L_Mode_User.Text = ""

        L_Prefs_Langue.Width = 385
        L_Prefs_Res_Elec.Width = 385
        L_Prefs_DateHeure.Width = 385
        L_Prefs_ReqFile.Width = 700
        L_Prefs_Themes.Width = 385
        L_Prefs_Conv.Width = 791
        L_Prefs_Cal.Width = 791


        ''Load Users (fichier Users + Session)
        Load_Users()


        ''Charger fichier Category
        Load_Catégories()

        ''Rafrachir Treeview Catégorie
        If Categories_count > 0 Then
            ''Remplir combos Reseau & niveaux Créa Zooms
            For i = 0 To Categories_count - 1
                CB_GZ_Cat1.Items.Add(Categories(i).Cat1_Name)
            Next
        End If

        ''Remplir Treeview Categories
        create_TV_Categories()

        ''Charger fichier ConfigReseau
        Load_Config_Reseaux()


        '' Ordonnancement des priz dans le groupes
        If RGZ_Count > 0 Then
            ' Only groups with more than one plug are touched. Because k starts at 1, the first
            ' plug keeps its Order_Num even when it is 0. Every later plug with 0 gets a generated
            ' number before the tree is built.
            For i = 0 To RGZ_Count - 1
                If RGZ(i).Groups_Count > 0 Then
                    For j = 0 To RGZ(i).Groups_Count - 1
                        If RGZ(i).Groups(j).Priz_Count > 1 Then

                            For k = 1 To RGZ(i).Groups(j).Priz_Count - 1
                                If RGZ(i).Groups(j).Priz(k).Order_Num = 0 Then
                                    RGZ(i).Groups(j).Priz(k).Order_Num = Generate_Num_Order(i, j)
                                End If
                            Next
                        End If
                    Next
                End If
            Next
        End If

        ''Rafrachir Treeview
        Create_TV_Reseau()

        '' Donnee pour creation repere quand Csclmd
        Req_Rebuild_TV_conso = True

        ''Contrôle alertes conso
        Control_Alerte_Conso()

        ''Create Calendar if Needed
        Create_Calendar_List()

        ''Controle Expiration Calendriers
        Control_Expiration_Date()

        ''Restaure taille fenetre de control événementiel
        SplitConso = ((SplitContainer1.Height * 100) \ SplitConso)
        ' The stored SplitConso is a divisor and must not be 0. The height is multiplied by 100
        ' and divided by it, for example 600*100\200 = 300. A result that leaves less than 70 px
        ' falls back to half the height, for example a stored 80 gives 750, which exceeds 530, so
        ' 300 is used.
        If SplitConso > SplitContainer1.Height - 70 Then
            SplitConso = SplitContainer1.Height \ 2
        End If
        SplitContainer1.SplitterDistance = SplitConso

        '' Definir taille mini des fenetres spliter
        SplitContainer1.Panel1MinSize = 100
        SplitContainer1.Panel2MinSize = 100

        '' Definir Dossier App Files
        L_Folder_Files.Text = Folder_Files

        ''Préselect certaine zone à Nothing
        Set_Buttons_GZ_TreeView()


        ' Turned on only after the combos are filled, so filling them does not trigger location
        ' handling.
        CB_Location_Event_EN = True


        '' Debloquer les verrous
        Reseau_Event_EN = True
        TV_Reseau_Deployement_Event_EN = True
        DTP_Calendar_Event_EN = True


        ''Enable Login
        T_Login.Focus()
        T_Login.Select()

        ' In the date format, spaces mark padding and underscores mark real spaces. For example, "
        ' 5" becomes "05".
        L_DTP_Conso_Day2.Text = String.Format(Lg_Format_Date(LG_Sel), DTP_Conso_Day.Value.Day, DTP_Conso_Day.Value.Month, DTP_Conso_Day.Value.Year).Replace(" ", "0").Replace("_", " ")

        ''Enable affichage de la page"données des modules" dans infos zooms
        Tab_infos_modulesSelectionChanged(TabControl_GZ_infos_modules, e)

        ''Change la taille du panel Bigaccueil
        Panel_BigAccueil.Size = New Size(1024, 768)

        ''sélectionne la monnaie lors de l'ouverture de la fenêtre Prefs
        Dim monnaie = CB_Monnaie.FindString(Prefs_Monnaie)
        ' An unknown stored currency leaves the combo empty and resets the preference to "€"
        ' without selecting it.
        If monnaie < 0 Then
            CB_Monnaie.SelectedIndex = -1
            Prefs_Monnaie = "€"
        Else
            CB_Monnaie.SelectedIndex = monnaie
        End If

        ' Control_Update runs in both branches. Only the empty network shows the empty-tree panel
        ' and the green update picture.
        If TV_Reseau.Nodes.Count = 0 Then
            Panel_TVRESVide.Visible = True

            ''Changement : les besoin de mettre à jour le réseau
            Pic_Status_GZ_Update.Image = My.Resources.bg_deg_v_btn
            Panel_TNSYNC.BackgroundImage = My.Resources.BM_V1

            PopUpNewsMonitoring()

            Panel_TNSYNC.Visible = True

            ToolTip2.SetToolTip(Pic_Status_GZ_Update, LG_Res_Updated(LG_Sel))

            Control_Update()
        Else
            Panel_TVRESVide.Visible = False
            Control_Update()
            PopUpNewsMonitoring()
        End If

        ''logo réseau gentil zoom vert si changement à faire sur le réseau

        PopUpNewsMonitoring()

        '' Test si Calendriers a reformater
        If TV_Calendriers.Nodes.Count = 0 Then
            Panel_HowToCalendarEdit.Visible = True
        Else
            Panel_HowToCalendarEdit.Visible = False
        End If

        PopUpNewsMonitoring()

        '' Aucune Conso sur le réseau
        If TV_GZ_Conso.Nodes.Count = 0 Then
            '' Désactiver Bouton Consos
            But_Puissance_Instant.Enabled = False
            But_Puissance_Instant.BackColor = bleu
            But_Collecte_Conso.Enabled = False
            But_Collecte_Conso.BackColor = bleu
            But_Export_Res_Usb_Collect.Enabled = False
            But_Import_Res_Usb_Collect.Enabled = False
            But_Export_J.Enabled = False
            But_Export_J.BackColor = bleu
            But_Export_H.Enabled = False
            But_Export_H.BackColor = bleu
            But_Acquit_Alarm.Enabled = False
            But_Acquit_Alarm.BackColor = bleu
            But_Comparateur.Enabled = False
            But_Comparateur.BackColor = bleu
        Else
            '' Réactiver Bouton Consos
            But_Puissance_Instant.Enabled = True
            But_Puissance_Instant.BackColor = bleu
            But_Collecte_Conso.Enabled = True
            But_Collecte_Conso.BackColor = bleu
            But_Export_Res_Usb_Collect.Enabled = True
            But_Import_Res_Usb_Collect.Enabled = True
            But_Export_J.Enabled = True
            But_Export_J.BackColor = bleu
            But_Export_H.Enabled = True
            But_Export_H.BackColor = bleu
            But_Acquit_Alarm.Enabled = True
            But_Acquit_Alarm.BackColor = bleu
            But_Comparateur.Enabled = True
            But_Comparateur.BackColor = bleu
        End If


        ' affectationPrivileges is called only for Privilege 2 or 3. Any other value leaves the
        ' controls as UnlogUser set them.
        If Privilege = 2 Or Privilege = 3 Then
            ''Ouverture de l'appli : Active controles en fonction du mode User restauré
            affectationPrivileges()
        End If

        'change la taille du panel Tvres
        Panel_TVRESVide.Size = New Size(728, 630)

        PopUpNewsMonitoring()

        ''Remplissage paquet d'images pour affichage image modules sur réseau suivant synthoptique
        ImageList_Type_GZ(Type_GZ.GZ) = My.Resources.M_boitier_maitre
        ImageList_Type_GZ(Type_GZ.PM) = My.Resources.m_pm
        ImageList_Type_GZ(Type_GZ.VSC) = My.Resources.m_vis
        ImageList_Type_GZ(Type_GZ.GABSC) = My.Resources.m_multiprise
        ImageList_Type_GZ(Type_GZ.GABSB) = My.Resources.m_encastrable
        ImageList_Type_GZ(Type_GZ.GABS2) = My.Resources.m_oeme
        ImageList_Type_GZ(Type_GZ.GABS1) = My.Resources.m_oemm
        ImageList_Type_GZ(Type_GZ.GB_SO) = My.Resources.m_slim
        ImageList_Type_GZ(Type_GZ.GMRSC) = My.Resources.m_unk
        ImageList_Type_GZ(Type_GZ.GMRDC) = My.Resources.m_din
        ImageList_Type_GZ(Type_GZ.GMRDC25) = My.Resources.m_din25a
        ImageList_Type_GZ(Type_GZ.GB_SOD) = My.Resources.m_powerdin

        ''ouvre fichier Update.inf pour avoir les logs des mise à jours
        Open_UpdInf()

        ''controle si update disponible
        Control_New_Update()

        ''controle si besoin de mise à jour de la passerelle
        Control_Update()

        ''Lance controle existence version conso
        Ctrl_Version_Dnl_Conso()

        ''Display MGZ Plus
        But_MGZPlus.Image = My.Resources.mgzplus_i

        ''Reset Label Commentaire New Event
        Form_NewGZ.L_Commentaire_New.Text = ""

        '' Ecran Acceuil: Changement Logos si premiere installation
        CheckIfNewInstall()
    End Sub

End Class
