' Handles clicks, hovers and tab changes on the main form. Link panels and pictures open web
' pages, or a local guide PDF, through the shell. Custom-drawn tab headers (a panel, a label and a
' picture) drive two TabControls: a click sets SelectedIndex, and the SelectedIndexChanged handler
' repaints every header. MouseEnter gives a temporary highlight, and MouseLeave removes it only
' from headers whose page is not selected. Shared form state links the handlers: LG_Sel picks
' per-language strings, and ResGZ_sel, GroupGZ_sel and GZ_sel locate the current module in RGZ for
' the accessory firmware check and the remote-access toggle.
Imports System.IO.Ports
Imports System.Net.NetworkInformation
Imports System.Net.WebRequestMethods
Imports System.Security.Permissions


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Chargement Form1"

    ''' <summary>
    ''' Raised by both Panel_Achetez and its label, so a click anywhere on the tile opens the page.
    ''' Process.Start with an address hands it to the shell, which opens the default browser.
    ''' </summary>
    Private Sub BAchetez_Click(sender As System.Object, e As System.EventArgs) Handles Panel_Achetez.Click, L_TxtAchetez.Click

        ' Every Case opens the same address, so the page shown does not depend on LG_Sel; a
        ' per-language page would need its own branch.
        Select Case LG_Sel

                Case 0
            System.Diagnostics.Process.Start("http://www.vendor.example/notice/category/achetez/")

                Case 1
            System.Diagnostics.Process.Start("http://www.vendor.example/notice/category/achetez/")

                Case Else
            System.Diagnostics.Process.Start("http://www.vendor.example/notice/category/achetez/")

        End Select
		End Sub





    ''' <summary>
    ''' Same pattern as the purchase tile. Its panel and label share this handler, and all three
    ''' branches open one category page.
    ''' </summary>
    Private Sub BInstallez_Click(sender As System.Object, e As System.EventArgs) Handles Panel_Installez.Click, L_TxtInstallez.Click
    
        Select Case LG_Sel

                Case 0
            System.Diagnostics.Process.Start("http://www.vendor.example/notice/category/installez/")

                Case 1
            System.Diagnostics.Process.Start("http://www.vendor.example/notice/category/installez/")

                Case Else
            System.Diagnostics.Process.Start("http://www.vendor.example/notice/category/installez/")

        End Select
    End Sub

    ''' <summary>
    ''' Panel_Utilisez and L_TxtUtilisez route here, so both parts of the tile behave as one button.
    ''' </summary>
    Private Sub BUtilisez_Click(sender As System.Object, e As System.EventArgs) Handles Panel_Utilisez.Click, L_TxtUtilisez.Click
    
        Select Case LG_Sel

                Case 0
            System.Diagnostics.Process.Start("http://www.vendor.example/notice/category/utilisez/")

                Case 1
            System.Diagnostics.Process.Start("http://www.vendor.example/notice/category/utilisez/")

                Case Else
            System.Diagnostics.Process.Start("http://www.vendor.example/notice/category/utilisez/")

            End Select
    End Sub

    ''' <summary>
    ''' Panel_Depannez and its label both open the same category page, whatever language is
    ''' selected.
    ''' </summary>
    Private Sub BDepannez_Click(sender As System.Object, e As System.EventArgs) Handles Panel_Depannez.Click, L_TxtDepannez.Click
    
        Select Case LG_Sel

                Case 0
            System.Diagnostics.Process.Start("http://www.vendor.example/notice/category/depannez/")

                Case 1
            System.Diagnostics.Process.Start("http://www.vendor.example/notice/category/depannez/")

                Case Else
            System.Diagnostics.Process.Start("http://www.vendor.example/notice/category/depannez/")

        End Select
    End Sub

    ''' <summary>
    ''' Both Panel_Versionning and L_TxtVersion open the versioning category page.
    ''' </summary>
    Private Sub BVersion_Click(sender As System.Object, e As System.EventArgs) Handles Panel_Versionning.Click, L_TxtVersion.Click
    
        Select Case LG_Sel

                Case 0
            System.Diagnostics.Process.Start("http://www.vendor.example/notice/category/versionning/")

                Case 1
            System.Diagnostics.Process.Start("http://www.vendor.example/notice/category/versionning/")

                Case Else
            System.Diagnostics.Process.Start("http://www.vendor.example/notice/category/versionning/")

        End Select
    End Sub

    ''' <summary>
    ''' Declares no Handles clause, so it runs only if wired up with AddHandler; each branch opens
    ''' the same notice site.
    ''' </summary>
    Private Sub Bgaranties_Click(sender As System.Object, e As System.EventArgs)
    
        Select Case LG_Sel

                Case 0
            System.Diagnostics.Process.Start("http://notice.vendor.example")

                Case 1
            System.Diagnostics.Process.Start("http://notice.vendor.example")

                Case Else
            System.Diagnostics.Process.Start("http://notice.vendor.example")

        End Select
    End Sub

    ''' <summary>
    ''' No Handles clause either; it opens the same site as Bgaranties_Click in every language.
    ''' </summary>
    Private Sub Bnews_Click(sender As System.Object, e As System.EventArgs)
    
        Select Case LG_Sel

                Case 0
            System.Diagnostics.Process.Start("http://notice.vendor.example")

                Case 1
            System.Diagnostics.Process.Start("http://notice.vendor.example")

                Case Else
            System.Diagnostics.Process.Start("http://notice.vendor.example")

        End Select
    End Sub

    ''' <summary>
    ''' Another handler with no Handles clause and one address for all values of LG_Sel.
    ''' </summary>
    Private Sub Bpresse_Click(sender As System.Object, e As System.EventArgs)
    
        Select Case LG_Sel

                Case 0
            System.Diagnostics.Process.Start("http://notice.vendor.example")

                Case 1
            System.Diagnostics.Process.Start("http://notice.vendor.example")

                Case Else
            System.Diagnostics.Process.Start("http://notice.vendor.example")

        End Select
    End Sub

    ''' <summary>
    ''' No Handles clause; each branch opens the same site as the handlers above.
    ''' </summary>
    Private Sub Breseauplus_Click(sender As System.Object, e As System.EventArgs)
    
        Select Case LG_Sel

                Case 0
            System.Diagnostics.Process.Start("http://notice.vendor.example")

                Case 1
            System.Diagnostics.Process.Start("http://notice.vendor.example")

                Case Else
            System.Diagnostics.Process.Start("http://notice.vendor.example")

        End Select
    End Sub

    ''' <summary>
    ''' No Handles clause; like the others, the Select Case picks the same address in every branch.
    ''' </summary>
    Private Sub Bversionother_Click(sender As System.Object, e As System.EventArgs)
    
        Select Case LG_Sel

                Case 0
            System.Diagnostics.Process.Start("http://notice.vendor.example")

                Case 1
            System.Diagnostics.Process.Start("http://notice.vendor.example")

                Case Else
            System.Diagnostics.Process.Start("http://notice.vendor.example")

            End Select
    End Sub

    ''' <summary>
    ''' Every button of the right-click panel hides it; its own action runs in its other handler.
    ''' </summary>
    Private Sub ClosePanelClicDroitReseaux_Click(sender As System.Object, e As System.EventArgs) Handles But_ClosePanelClicDroitReseaux.Click, But_Exp_Inf_res.Click, But_Res_Prefs_group_menu.Click, But_Sup_Reseau.Click, But_Sup_Groupe.Click, But_Sup_Module.Click, But_Sup_Localisation.Click, But_Renommer.Click, But_Sync_Res.Click, But_Sync_USB.Click, But_Sync_Clef_USB.Click, But_AssocierCalTVRes.Click, But_Aff_Prop_Mod.Click
        Panel_Click_Droit_Res_Level3.Visible = False
    End Sub


    'Gestion Tabulations module sélectionné

    Private Sub InformationsTab_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Pic_Infos.MouseClick, L_TabInformations.MouseClick
        ' Skipping the assignment when this page is already shown avoids a needless
        ' SelectedIndexChanged. Index 0 must be the position of TP_GZ_Informations in the
        ' TabControl, or the name check and the index would point at different pages.
        If TabControl_GZ_infos_modules.SelectedTab.Name <> TP_GZ_Informations.Name Then
            ' Assigning SelectedIndex raises SelectedIndexChanged, which makes
            ' Tab_infos_modulesSelectionChanged repaint all five headers.
            TabControl_GZ_infos_modules.SelectedIndex = 0
        Else
        End If
    End Sub

    Private Sub ParametresTab_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel_Tab_Parametres.MouseClick, Pic_Params.MouseClick, L_TabParam.MouseClick
        ' Index 1 must stay aligned with TP_GZ_Params in the TabControl's page order.
        If TabControl_GZ_infos_modules.SelectedTab.Name <> TP_GZ_Params.Name Then
            TabControl_GZ_infos_modules.SelectedIndex = 1
        Else
        End If
    End Sub

    Private Sub AppairageTab_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Pic_Appair.MouseClick, L_TabAppairage.MouseClick
        ' Index 2 must correspond to TP_GZ_Appairage. The page change also moves focus to L_GZ_MAC
        ' through the selection handler.
        If TabControl_GZ_infos_modules.SelectedTab.Name <> TP_GZ_Appairage.Name Then
            TabControl_GZ_infos_modules.SelectedIndex = 2
        Else
        End If
    End Sub

    Private Sub Tab_Accessory_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel_Tab_Accessory.MouseClick, L_TabAccessory.MouseClick, Pic_Accessory.MouseClick
        ' The firmware check below runs only when the click actually switches to the accessory
        ' page, not when that page is already showing.
        If TabControl_GZ_infos_modules.SelectedTab.Name <> TP_GZ_Accessory.Name Then
            TabControl_GZ_infos_modules.SelectedIndex = 3

            ' Module index 0 needs a higher firmware level than the other modules of the same
            ' group.
            If GZ_sel = 0 Then
                ' The firmware level is Hi_Firmware * 100 + Lo_Firmware, compared with &HD1 = 209.
                ' For Hi = 2 and Lo = 9 the level is 209 and the panel is enabled; for Hi = 2 and
                ' Lo = 8 it is 208 and the panel is disabled.
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Hi_Firmware * 100 + RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Lo_Firmware >= &HD1 Then
                    Panel_Accessory.Enabled = True
                    L_infos_accessory.Text = ""
                Else
                    Panel_Accessory.Enabled = False
                    ' LG_AcceroryNotCompatible(LG_Sel) is a format string whose {0} receives the
                    ' minimum version text, here "2.09", matching the 209 threshold.
                    L_infos_accessory.Text = String.Format(LG_AcceroryNotCompatible(LG_Sel), "2.09")
                End If
            Else
                ' Other modules use &HCE = 206. Hi = 2 and Lo = 6 give 206 and pass; Hi = 2 and Lo
                ' = 5 give 205 and show the "2.06" message.
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Hi_Firmware * 100 + RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Lo_Firmware >= &HCE Then
                    Panel_Accessory.Enabled = True
                    L_infos_accessory.Text = ""
                Else
                    Panel_Accessory.Enabled = False
                    L_infos_accessory.Text = String.Format(LG_AcceroryNotCompatible(LG_Sel), "2.06")
                End If
            End If

        Else
        End If
    End Sub

    Private Sub PJ_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles L_PJTab.MouseClick, Pic_Relais.MouseClick
        If TabControl_GZ_infos_modules.SelectedTab.Name <> TP_GZ_Relais.Name Then
            TabControl_GZ_infos_modules.SelectedIndex = 4
        Else
        End If
    End Sub

    ''' <summary>
    ''' Resets all five headers to the inactive image and blue text, then highlights only the
    ''' selected page. Every header therefore ends in a consistent state, whatever the previous
    ''' hover left behind.
    ''' </summary>
    Private Sub Tab_infos_modulesSelectionChanged(sender As Object, e As System.EventArgs) Handles TabControl_GZ_infos_modules.SelectedIndexChanged

        Panel_Tab_Informations.BackgroundImage = My.Resources.onglet2_i
        Panel_Tab_Parametres.BackgroundImage = My.Resources.onglet2_i
        Panel_Tab_Appairage.BackgroundImage = My.Resources.onglet2_i
        Panel_Tab_Relais.BackgroundImage = My.Resources.onglet2_i
        Panel_Tab_Accessory.BackgroundImage = My.Resources.onglet2_i

        ' bleu is a form-level colour used as the inactive label colour across both tab strips.
        L_TabInformations.ForeColor = bleu
        L_TabParam.ForeColor = bleu
        L_TabAppairage.ForeColor = bleu
        L_PJTab.ForeColor = bleu
        L_TabAccessory.ForeColor = bleu

        If TabControl_GZ_infos_modules.SelectedTab.Name = TP_GZ_Informations.Name Then
            Panel_Tab_Informations.BackgroundImage = My.Resources.onglet2_h
            L_TabInformations.ForeColor = Color.White
        End If

        If TabControl_GZ_infos_modules.SelectedTab.Name = TP_GZ_Params.Name Then
            Panel_Tab_Parametres.BackgroundImage = My.Resources.onglet2_h
            L_TabParam.ForeColor = Color.White
        End If

        If TabControl_GZ_infos_modules.SelectedTab.Name = TP_GZ_Appairage.Name Then
            Panel_Tab_Appairage.BackgroundImage = My.Resources.onglet2_h
            L_TabAppairage.ForeColor = Color.White
            ' Opening the pairing page puts keyboard focus on L_GZ_MAC.
            L_GZ_MAC.Focus()
        End If

        If TabControl_GZ_infos_modules.SelectedTab.Name = TP_GZ_Accessory.Name Then
            Panel_Tab_Accessory.BackgroundImage = My.Resources.onglet2_h
            L_TabAccessory.ForeColor = Color.White
        End If

        If TabControl_GZ_infos_modules.SelectedTab.Name = TP_GZ_Relais.Name Then
            Panel_Tab_Relais.BackgroundImage = My.Resources.onglet2_h
            L_PJTab.ForeColor = Color.White
        End If


    End Sub

    ''' <summary>
    ''' Hover highlight only. MouseLeave undoes it unless this page is the selected one, so the
    ''' selected header stays lit.
    ''' </summary>
    Private Sub InformationsTab_MouseEnter(sender As Object, e As System.EventArgs) Handles Pic_Infos.MouseEnter, L_TabInformations.MouseEnter
        Panel_Tab_Informations.BackgroundImage = My.Resources.onglet2_h
        L_TabInformations.ForeColor = Color.White
    End Sub

    Private Sub InformationsTab_MouseLeave(sender As Object, e As System.EventArgs) Handles Pic_Infos.MouseLeave, L_TabInformations.MouseLeave
        ' Checking the selected page keeps the active header highlighted when the pointer leaves
        ' it.
        If TabControl_GZ_infos_modules.SelectedTab.Name <> TP_GZ_Informations.Name Then
            Panel_Tab_Informations.BackgroundImage = My.Resources.onglet2_i
            L_TabInformations.ForeColor = bleu
        End If
    End Sub

    ''' <summary>
    ''' Also fires for the panel itself, unlike the Informations and Appairage headers, which react
    ''' only to their picture and label.
    ''' </summary>
    Private Sub ParametresTab_MouseEnter(sender As Object, e As System.EventArgs) Handles Panel_Tab_Parametres.MouseEnter, Pic_Params.MouseEnter, L_TabParam.MouseEnter
        Panel_Tab_Parametres.BackgroundImage = My.Resources.onglet2_h
        L_TabParam.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Also handles Panel_Tab_Parametres.Leave, a focus event, so losing focus un-highlights the
    ''' header too. It restores a literal RGB colour rather than bleu.
    ''' </summary>
    Private Sub ParametresTab_MouseLeave(sender As Object, e As System.EventArgs) Handles Panel_Tab_Parametres.MouseLeave, Panel_Tab_Parametres.Leave, Pic_Params.MouseLeave, L_TabParam.MouseLeave
        If TabControl_GZ_infos_modules.SelectedTab.Name <> TP_GZ_Params.Name Then
            Panel_Tab_Parametres.BackgroundImage = My.Resources.onglet2_i
            L_TabParam.ForeColor = Color.FromArgb(61, 69, 102)
        End If
    End Sub

    Private Sub AppairageTab_MouseEnter(sender As Object, e As System.EventArgs) Handles Pic_Appair.MouseEnter, L_TabAppairage.MouseEnter
        Panel_Tab_Appairage.BackgroundImage = My.Resources.onglet2_h
        L_TabAppairage.ForeColor = Color.White
    End Sub

    Private Sub AppairageTab_MouseLeave(sender As Object, e As System.EventArgs) Handles Pic_Appair.MouseLeave, L_TabAppairage.MouseLeave
        ' Restores the literal RGB inactive colour; the selection handler restores bleu.
        If TabControl_GZ_infos_modules.SelectedTab.Name <> TP_GZ_Appairage.Name Then
            Panel_Tab_Appairage.BackgroundImage = My.Resources.onglet2_i
            L_TabAppairage.ForeColor = Color.FromArgb(61, 69, 102)
        End If
    End Sub

    Private Sub PJTab_MouseEnter(sender As Object, e As System.EventArgs) Handles L_PJTab.MouseEnter, Pic_Relais.MouseEnter
        Panel_Tab_Relais.BackgroundImage = My.Resources.onglet2_h
        L_PJTab.ForeColor = Color.White
    End Sub

    Private Sub PJTab_MouseLeave(sender As Object, e As System.EventArgs) Handles L_PJTab.MouseLeave, Pic_Relais.MouseLeave
        ' Leaves the Relais header highlighted while TP_GZ_Relais is the selected page.
        If TabControl_GZ_infos_modules.SelectedTab.Name <> TP_GZ_Relais.Name Then
            Panel_Tab_Relais.BackgroundImage = My.Resources.onglet2_i
            L_PJTab.ForeColor = Color.FromArgb(61, 69, 102)
        End If
    End Sub

    Private Sub Tab_Accessory_MouseEnter(sender As Object, e As System.EventArgs) Handles Panel_Tab_Accessory.MouseEnter, L_TabAccessory.MouseEnter, Pic_Accessory.MouseEnter
        Panel_Tab_Accessory.BackgroundImage = My.Resources.onglet2_h
        L_TabAccessory.ForeColor = Color.White
    End Sub

    Private Sub Tab_Accessory_MouseLeave(sender As Object, e As System.EventArgs) Handles Panel_Tab_Accessory.MouseLeave, L_TabAccessory.MouseLeave, Pic_Accessory.MouseLeave
        ' Same rule as the other headers: only a header whose page is not selected loses its
        ' highlight.
        If TabControl_GZ_infos_modules.SelectedTab.Name <> TP_GZ_Accessory.Name Then
            Panel_Tab_Accessory.BackgroundImage = My.Resources.onglet2_i
            L_TabAccessory.ForeColor = Color.FromArgb(61, 69, 102)
        End If
    End Sub

#End Region

#Region "PanelTabInfos"

#Region "PanelTabInfosEtudes"


    ''' <summary>
    ''' MouseHover fires only after the pointer rests on the control, so the green highlight appears
    ''' with a short delay. The matching MouseLeave handler below resets it.
    ''' </summary>
    Private Sub PanelVersionning_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Versionning.MouseHover, L_TxtVersion.MouseHover
        Panel_Versionning.BackColor = Color.FromArgb(169, 212, 45)
        L_TxtVersion.ForeColor = Color.FromArgb(61, 69, 102)
    End Sub
    ''' <summary>
    ''' Panel_Decouvrez gets the hover colours, but no click handler for it appears among these
    ''' handlers.
    ''' </summary>
    Private Sub PanelDecouvrez_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Decouvrez.MouseHover, L_TxtDecouvrez.MouseHover
        Panel_Decouvrez.BackColor = Color.FromArgb(169, 212, 45)
        L_TxtDecouvrez.ForeColor = Color.FromArgb(61, 69, 102)
    End Sub
    Private Sub PanelAchetez_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Achetez.MouseHover, L_TxtAchetez.MouseHover
        Panel_Achetez.BackColor = Color.FromArgb(169, 212, 45)
        L_TxtAchetez.ForeColor = Color.FromArgb(61, 69, 102)
    End Sub
    Private Sub PanelUtilisez_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Utilisez.MouseHover, L_TxtUtilisez.MouseHover
        Panel_Utilisez.BackColor = Color.FromArgb(169, 212, 45)
        L_TxtUtilisez.ForeColor = Color.FromArgb(61, 69, 102)
    End Sub
    Private Sub PanelDepannez_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Depannez.MouseHover, L_TxtDepannez.MouseHover
        Panel_Depannez.BackColor = Color.FromArgb(169, 212, 45)
        L_TxtDepannez.ForeColor = Color.FromArgb(61, 69, 102)
    End Sub

    Private Sub PanelInstallez_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Installez.MouseHover, L_TxtInstallez.MouseHover
        Panel_Installez.BackColor = Color.FromArgb(169, 212, 45)
        L_TxtInstallez.ForeColor = Color.FromArgb(61, 69, 102)
    End Sub


    ''' <summary>
    ''' Restores the resting look of the tile: dark panel with white text, the reverse of the hover
    ''' colours.
    ''' </summary>
    Private Sub PanelVersionning_Mousel(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Versionning.MouseLeave, L_TxtVersion.MouseLeave
        Panel_Versionning.BackColor = Color.FromArgb(61, 69, 102)
        L_TxtVersion.ForeColor = Color.White
    End Sub
    Private Sub PanelDecouvrez_Mousel(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Decouvrez.MouseLeave, L_TxtDecouvrez.MouseLeave
        Panel_Decouvrez.BackColor = Color.FromArgb(61, 69, 102)
        L_TxtDecouvrez.ForeColor = Color.White
    End Sub
    Private Sub PanelAchetez_Mousel(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Achetez.MouseLeave, L_TxtAchetez.MouseLeave
        Panel_Achetez.BackColor = Color.FromArgb(61, 69, 102)
        L_TxtAchetez.ForeColor = Color.White
    End Sub
    Private Sub PanelUtilisez_Mousel(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Utilisez.MouseLeave, L_TxtUtilisez.MouseLeave
        Panel_Utilisez.BackColor = Color.FromArgb(61, 69, 102)
        L_TxtUtilisez.ForeColor = Color.White
    End Sub
    Private Sub PanelDepannez_Mousel(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Depannez.MouseLeave, L_TxtDepannez.MouseLeave
        Panel_Depannez.BackColor = Color.FromArgb(61, 69, 102)
        L_TxtDepannez.ForeColor = Color.White
    End Sub
    ''' <summary>
    ''' Leave handlers exist for all six tiles, so each hover highlight is undone independently.
    ''' </summary>
    Private Sub PanelInstallez_Mousel(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Installez.MouseLeave, L_TxtInstallez.MouseLeave
        Panel_Installez.BackColor = Color.FromArgb(61, 69, 102)
        L_TxtInstallez.ForeColor = Color.White
    End Sub

#End Region
#End Region

#Region "PanelTabParam"

#Region "Gestion Tabulations"

    ''' <summary>
    ''' Clicking the Pic_ModeDistantActif picture also switches to the global settings page.
    ''' </summary>
    Private Sub ParamGlobaux_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel_TabParamGlobaux.MouseClick, L_TxtPanelTabParamGlobaux.MouseClick, Pic_ModeDistantActif.MouseClick

        ' Index 0 must match the position of the global settings page in TabControl_ParamAll.
        If TabControl_ParamAll.SelectedTab.Name <> Panel_TabParamGlobaux.Name Then
            TabControl_ParamAll.SelectedIndex = 0
        Else
        End If
    End Sub

    Private Sub ParamPersonnalisation_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel_TabPersonnalisation.MouseClick, L_TxtPanelTabPersonnalisation.MouseClick

        If TabControl_ParamAll.SelectedTab.Name <> Panel_TabPersonnalisation.Name Then
            ' Index 1 is the personalisation page. The selection handler then repaints the three
            ' headers.
            TabControl_ParamAll.SelectedIndex = 1
        Else
        End If

    End Sub

    ''' <summary>
    ''' The check and refresh below run on every click of this header, even when the consumption
    ''' page is already shown.
    ''' </summary>
    Private Sub ParamConsommation_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel_TabParamConso.MouseClick, L_TxtPanelTabParamConso.MouseClick

        If TabControl_ParamAll.SelectedTab.Name <> Panel_TabParamConso.Name Then
            TabControl_ParamAll.SelectedIndex = 2
        Else

        End If


        ' Panel_DLConso's enabled state mirrors Check_BoxMGZRCInstall each time the header is
        ' clicked. Toggling the checkbox elsewhere does not update the panel through this handler.
        If Check_BoxMGZRCInstall.Checked = True Then
            Panel_DLConso.Enabled = True
        Else
            Panel_DLConso.Enabled = False
        End If

        ' Refreshes the send button caption in the current language from LG_Valid(LG_Sel).
        But_SendInfoMGZRC.Text = LG_Valid(LG_Sel)


    End Sub

    ''' <summary>
    ''' Same reset-then-highlight scheme as the module tabs, but it uses the onglet_i and onglet_h
    ''' images of this tab strip.
    ''' </summary>
    Private Sub ParamAll_modulesSelectionChanged(sender As Object, e As System.EventArgs) Handles TabControl_ParamAll.SelectedIndexChanged

        Panel_TabParamGlobaux.BackgroundImage = My.Resources.onglet_i
        Panel_TabPersonnalisation.BackgroundImage = My.Resources.onglet_i
        Panel_TabParamConso.BackgroundImage = My.Resources.onglet_i
        L_TxtPanelTabParamGlobaux.ForeColor = bleu
        L_TxtPanelTabPersonnalisation.ForeColor = bleu
        L_TxtPanelTabParamConso.ForeColor = bleu


        If TabControl_ParamAll.SelectedTab.Name = TP_ParamGlobaux.Name Then
            Panel_TabParamGlobaux.BackgroundImage = My.Resources.onglet_h
            L_TxtPanelTabParamGlobaux.ForeColor = Color.White
        End If

        If TabControl_ParamAll.SelectedTab.Name = TP_Personnalisation.Name Then
            Panel_TabPersonnalisation.BackgroundImage = My.Resources.onglet_h
            L_TxtPanelTabPersonnalisation.ForeColor = Color.White
        End If

        If TabControl_ParamAll.SelectedTab.Name = TP_ParamConsommations.Name Then
            Panel_TabParamConso.BackgroundImage = My.Resources.onglet_h
            L_TxtPanelTabParamConso.ForeColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Also handles Pic_Infos.MouseEnter, so pointing at that picture highlights both this header
    ''' and the Informations header of the module tabs.
    ''' </summary>
    Private Sub PanelTabParamGlobaux_MouseEnter(sender As Object, e As System.EventArgs) Handles Pic_Infos.MouseEnter, Panel_TabParamGlobaux.MouseEnter, L_TxtPanelTabParamGlobaux.MouseEnter

        Panel_TabParamGlobaux.BackgroundImage = My.Resources.onglet_h
        L_TxtPanelTabParamGlobaux.ForeColor = Color.White


    End Sub

    Private Sub PanelTabParamGlobaux_MouseLeave(sender As Object, e As System.EventArgs) Handles Pic_Infos.MouseLeave, Panel_TabParamGlobaux.MouseLeave, L_TxtPanelTabParamGlobaux.MouseLeave
        ' Keeps the highlight while TP_ParamGlobaux is selected; otherwise it reverts to the
        ' inactive image and bleu.
        If TabControl_ParamAll.SelectedTab.Name <> TP_ParamGlobaux.Name Then
            Panel_TabParamGlobaux.BackgroundImage = My.Resources.onglet_i
            L_TxtPanelTabParamGlobaux.ForeColor = bleu

        End If
    End Sub

    ''' <summary>
    ''' Pic_Params.MouseEnter is shared with the module Parametres header, so both headers light up
    ''' together.
    ''' </summary>
    Private Sub PanelTabPersonnalisation_MouseEnter(sender As Object, e As System.EventArgs) Handles Pic_Params.MouseEnter, Panel_TabPersonnalisation.MouseEnter, L_TxtPanelTabPersonnalisation.MouseEnter

        Panel_TabPersonnalisation.BackgroundImage = My.Resources.onglet_h
        L_TxtPanelTabPersonnalisation.ForeColor = Color.White

    End Sub

    ''' <summary>
    ''' Panel_Tab_Parametres.MouseLeave and Pic_Params.MouseLeave also un-highlight this header,
    ''' unless TP_Personnalisation is selected.
    ''' </summary>
    Private Sub PanelTabPersonnalisation_MouseLeave(sender As Object, e As System.EventArgs) Handles Panel_Tab_Parametres.MouseLeave, Pic_Params.MouseLeave, Panel_TabPersonnalisation.MouseLeave, L_TxtPanelTabPersonnalisation.MouseLeave
        If TabControl_ParamAll.SelectedTab.Name <> TP_Personnalisation.Name Then
            Panel_TabPersonnalisation.BackgroundImage = My.Resources.onglet_i
            L_TxtPanelTabPersonnalisation.ForeColor = bleu
        End If
    End Sub

    ''' <summary>
    ''' Pic_Appair.MouseEnter also lights this header, alongside the module Appairage header.
    ''' </summary>
    Private Sub PanelTabParamConso_MouseEnter(sender As Object, e As System.EventArgs) Handles Pic_Appair.MouseEnter, Panel_TabParamConso.MouseEnter, L_TxtPanelTabParamConso.MouseEnter

        Panel_TabParamConso.BackgroundImage = My.Resources.onglet_h
        L_TxtPanelTabParamConso.ForeColor = Color.White

    End Sub

    Private Sub PanelTabParamConso_MouseLeave(sender As Object, e As System.EventArgs) Handles Pic_Appair.MouseLeave, Panel_TabParamConso.MouseLeave, L_TxtPanelTabParamConso.MouseLeave
        If TabControl_ParamAll.SelectedTab.Name <> TP_ParamConsommations.Name Then
            Panel_TabParamConso.BackgroundImage = My.Resources.onglet_i
            L_TxtPanelTabParamConso.ForeColor = bleu
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Has no Handles clause. When attached, it hides the level-3 right-click panel like the other
    ''' close handlers.
    ''' </summary>
    Private Sub PanelClicDroitReseaux_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Panel_Click_Droit_Res_Level3.Visible = False
    End Sub

#End Region

#Region "Formulaire General"


    '######################################################################################################

    'Gestion Textes Personnalisable (Nom Global)
    Private Sub T_Name_Leave(sender As Object, e As System.EventArgs) Handles T_GroupName.Leave, T_GZ_Name.Leave
        ' sender is typed Object, so .Text is resolved at run time. Trim makes a name of only
        ' spaces count as empty, and the box then gets back the name captured on Enter.
        If sender.Text.Trim = String.Empty Then
            sender.Text = NomCourant
        End If
    End Sub

    ''' <summary>
    ''' NomCourant is one field shared by both name boxes. Focus leaves one box before entering
    ''' another, so each Leave reads the value saved by the matching Enter.
    ''' </summary>
    Private Sub T_Name_Enter(sender As Object, e As System.EventArgs) Handles T_GroupName.Enter, T_GZ_Name.Enter
        'save current name
        NomCourant = sender.Text
    End Sub

    Private Sub TabControl_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TabControl1.KeyDown, TabControl_GZ_infos_modules.KeyDown
        ' Or evaluates both Focused checks; either tab control having focus is enough. Handled =
        ' True stops the key from reaching the control, so Left and Right never switch tabs; pages
        ' change only through the header clicks.
        If ((e.KeyCode = Keys.Left) Or (e.KeyCode = Keys.Right)) AndAlso (TabControl1.Focused Or TabControl_GZ_infos_modules.Focused) Then
            e.Handled = True
        End If
    End Sub

#End Region

#Region "PanelTabParamOptionsActionsCalCalendrier"

    Private Sub PanelOptionsActionsCalTreeView_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel_OptionsActionsCalTreeView.MouseClick
        ' Clicking the calendar options tree panel dismisses any open right-click panel.
        Panel_Click_Droit_Res_Level3.Visible = False
    End Sub

#End Region

#Region "TAB_Pub"


    ''' <summary>
    ''' Every branch opens the same products page, whatever LG_Sel holds.
    ''' </summary>
    Private Sub PanelPub2_Click(sender As System.Object, e As System.EventArgs) Handles Panel_Pub_gamme.Click

        Select Case LG_Sel

            Case 0
                System.Diagnostics.Process.Start("http://www.vendor.example/produits")

            Case 1
                System.Diagnostics.Process.Start("http://www.vendor.example/produits")

            Case Else
                System.Diagnostics.Process.Start("http://www.vendor.example/produits")

        End Select

    End Sub

    ''' <summary>
    ''' Opens the support site in every language.
    ''' </summary>
    Private Sub PanelPub1_Click(sender As System.Object, e As System.EventArgs) Handles Panel_Pub_garanties.Click

        Select Case LG_Sel

            Case 0
                System.Diagnostics.Process.Start("http://support.vendor.example")

            Case 1
                System.Diagnostics.Process.Start("http://support.vendor.example")

            Case Else
                System.Diagnostics.Process.Start("http://support.vendor.example")

        End Select

    End Sub

    ''' <summary>
    ''' Pic_Doc opens the online notice; the branches differ in name only.
    ''' </summary>
    Private Sub Monitoringnotice_Click(sender As System.Object, e As System.EventArgs) Handles Pic_Doc.Click

        Select Case LG_Sel

            Case 0
                System.Diagnostics.Process.Start("http://notice.vendor.example")

            Case 1
                System.Diagnostics.Process.Start("http://notice.vendor.example")

            Case Else
                System.Diagnostics.Process.Start("http://notice.vendor.example")

        End Select

    End Sub

#End Region

    ''' <summary>
    ''' Takes EventArgs instead of MouseEventArgs, so it is a separate overload of
    ''' ParamGlobaux_MouseClick. It has no Handles clause and an empty body.
    ''' </summary>
    Private Sub ParamGlobaux_MouseClick(sender As Object, e As System.EventArgs)

    End Sub

    '######################################################################################################


    Private Sub AdaptAffichageCalendriers()

        ' The two flags always end up equal here. They are kept separate so the enable and visible
        ' rules could diverge.
        Dim CalEnabled As Boolean
        Dim CalVisible As Boolean

        ' With no calendar nodes, the editing controls are disabled and hidden, and
        ' Panel_HowToCalendarEdit shows instead. With one or more nodes, the reverse applies.
        If Me.TV_Calendriers.Nodes.Count = 0 Then
            CalEnabled = False
            CalVisible = False
            Panel_HowToCalendarEdit.Visible = True
        Else
            CalEnabled = True
            CalVisible = True
            Panel_HowToCalendarEdit.Visible = False
        End If

        Me.MonthCalendar1.Enabled = CalEnabled
        Me.But_Ajout_Calendrier.Enabled = CalEnabled
        Me.Panel_Calendar_infos.Visible = CalVisible
        Me.Panel_Info_Cal.Enabled = CalEnabled

        ' affectationPrivileges runs after the enabling above. Whatever it sets on these controls
        ' for privilege 2 or 3 therefore takes precedence; other privilege values keep the states
        ' just set.
        If Privilege = 2 Or Privilege = 3 Then
            affectationPrivileges()
        End If

    End Sub

#Region "Evenement au clique"

    'at click on this opens your favorite broser with iTheme web page
    Private Sub itheme_Click(sender As System.Object, e As System.EventArgs) Handles But_itheme.Click
        ' Any exception from launching the browser is caught and ignored, so a failed launch shows
        ' no message.
        Try
            System.Diagnostics.Process.Start("http://www.vendor.example/notice/utilisez/personnalisation/creer-et-utiliser-un-theme-personnalise/")
            Dim REad_My_Path_Theme As String = Folder_Files & "\MySelviVik\Themes\Lisez-moi.html"
        Catch ex As Exception

        End Try


    End Sub

    Private Sub SwtichLanOnOff_Click(sender As System.Object, e As System.EventArgs) Handles But_SwitchLanOnOff.Click, L_Acces_Distant.Click
        ' A negative ResGZ_sel means no network is selected, so there is no RGZ entry to modify.
        If ResGZ_sel < 0 Then Exit Sub
        ' Only bit 0 of Flags is toggled; other bits are kept. For example, Flags = 5 (binary 101)
        ' becomes 4 when switched off, and 4 becomes 5 when switched on.
        If (RGZ(ResGZ_sel).Flags And 1) <> 0 Then '(It is On so switch it to off by removing local flag)
            RGZ(ResGZ_sel).Flags = RGZ(ResGZ_sel).Flags And (Not 1)
            But_SwitchLanOnOff.Image = My.Resources.s_r_off
        Else '(It is Off so switch it to on) 
            RGZ(ResGZ_sel).Flags = RGZ(ResGZ_sel).Flags Or 1
            But_SwitchLanOnOff.Image = My.Resources.s_r_o
        End If
        ' Refreshes the network information display after the flag change, so the new state shows
        ' beyond the button image.
        Aff_Reseau_Infos()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_BtnSave.Click, But_SaveBtnBtm.Click

        ' The success message appears only when Save_Before_Close returns True.
        If Save_Before_Close() = True Then
            MsgBox(LG_SaveOk(LG_Sel), MsgBoxStyle.Information)
        End If

        'disable  WFlagFirstInstall
        CheckIfNewInstall()

    End Sub

#End Region

#Region "liens web"

    Private Sub L_But_Loose_PassWord_MouseHover(sender As Object, e As System.EventArgs) Handles L_But_Loose_PassWord.MouseHover
        ' Uses the green hover colour of the link tiles; leaving restores the dark blue text.
        L_But_Loose_PassWord.ForeColor = Color.FromArgb(169, 212, 45)
    End Sub

    Private Sub L_But_Loose_PassWord_MouseLeave(sender As Object, e As System.EventArgs) Handles L_But_Loose_PassWord.MouseLeave
        L_But_Loose_PassWord.ForeColor = Color.FromArgb(61, 69, 102)
    End Sub

    Private Sub OpenPDFRéseau_Click(sender As Object, e As System.EventArgs) Handles Pic_Box30.Click, But_OpenPDFRéseau.Click, But_OpenPDFCal.Click, Pic_Doc_App_Master_Pic.Click, L_HowToAppair.Click, Panel_Doc_App_Esc_Pnl.Click, L_demarrage_rapide.Click, Pic_BQS.Click
        ' Builds the path from the application folder plus a fixed guide name, with LG_LG(LG_Sel)
        ' appended before ".pdf", so each language opens its own file. Mixing & and + here still
        ' concatenates strings. The shell opens the file with the default PDF viewer, and a
        ' missing file makes Process.Start throw.
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\" + "GreenPriz - Guide de démarrage rapide_" + LG_LG(LG_Sel) + ".pdf")
    End Sub

    Private Sub OpenBugReport_Click(sender As Object, e As System.EventArgs) Handles Pic_Bug.Click, L_rapporter_un_bug.Click, L_suggerer_une_amelioration.Click, Pic_Amelioration.Click
        ' The bug report and improvement suggestion controls all open the same report page.
        System.Diagnostics.Process.Start("http://www.vendor.example/produits/report.php")
    End Sub

#End Region

#Region "PanelTAB_QS"


    ''' <summary>
    ''' Hovering the label or the picture also lights Panel_QS, so the whole quick-start tile
    ''' highlights as one.
    ''' </summary>
    Private Sub PanelQS_MouseHover(sender As Object, e As System.EventArgs) Handles L_demarrage_rapide.MouseHover, Panel_QS.MouseHover, Pic_BQS.MouseHover
        Panel_QS.BackColor = Color.FromArgb(169, 212, 45)
    End Sub


    ''' <summary>
    ''' Transparent restores the panel's resting look, rather than the dark blue used by the link
    ''' tiles.
    ''' </summary>
    Private Sub PanelQS_MouseLeave(sender As Object, e As System.EventArgs) Handles L_demarrage_rapide.MouseLeave, Panel_QS.MouseLeave, Pic_BQS.MouseLeave
        Panel_QS.BackColor = Color.Transparent
    End Sub


    ''' <summary>
    ''' Only the bug controls are listed. The suggestion label and picture open the same page but do
    ''' not highlight Panel_Bug.
    ''' </summary>
    Private Sub PanelBug_MouseHover(sender As Object, e As System.EventArgs) Handles Panel_Bug.MouseHover, Pic_Bug.MouseHover, L_rapporter_un_bug.MouseHover
        Panel_Bug.BackColor = Color.FromArgb(169, 212, 45)
    End Sub


    ''' <summary>
    ''' Clears the highlight set on hover by the same three controls.
    ''' </summary>
    Private Sub PanelBug_Mouseleave(sender As Object, e As System.EventArgs) Handles Panel_Bug.MouseLeave, Pic_Bug.MouseLeave, L_rapporter_un_bug.MouseLeave
        Panel_Bug.BackColor = Color.Transparent
    End Sub


#End Region


End Class
